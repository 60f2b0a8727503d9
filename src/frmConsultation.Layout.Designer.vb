Partial Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultation))
        Dim TextCellType301 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType302 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType303 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType304 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType305 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType306 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType307 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType308 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType309 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType310 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType311 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType312 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType313 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType314 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType315 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType316 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType317 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType318 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType319 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType320 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType321 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.btn_mChamAdd = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mAdd = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.ReInCheckBox = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelEx8 = New DevComponents.DotNetBar.PanelEx()
        Me.mTxt_chamgo = New AxXtremeSuiteControls.AxFlatEdit()
        Me.com_Chamgo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txt_Ysmyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_JyDup = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Yscode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.sprCode = New FarPoint.Win.Spread.FpSpread()
        Me.sprCode_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.tab_Main = New DevComponents.DotNetBar.SuperTabStrip()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelEx16 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.sprCham1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCham1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCham0 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCham0_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mbarChamgo = New DevComponents.DotNetBar.ContextMenuBar()
        Me.pop_Cham = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChamDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.bBtn재입원등록 = New DevComponents.DotNetBar.ButtonItem()
        Me.bBtn재입원취소 = New DevComponents.DotNetBar.ButtonItem()
        Me.pop_Chamgo = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChamGoDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.txt_Info = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.lbl_Format = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.btnHisSearch = New cspControls.ButtonXP()
        Me.EndDateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.sprChamgo = New FarPoint.Win.Spread.FpSpread()
        Me.sprChamgo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PanelEx7.SuspendLayout()
        CType(Me.ReInCheckBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx8.SuspendLayout()
        CType(Me.mTxt_chamgo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx6.SuspendLayout()
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx16.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.sprCham1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCham1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCham0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCham0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mbarChamgo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        CType(Me.EndDateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChamgo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChamgo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_mChamAdd
        '
        Me.btn_mChamAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mChamAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mChamAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mChamAdd.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mChamAdd.Location = New System.Drawing.Point(68, 187)
        Me.btn_mChamAdd.Name = "btn_mChamAdd"
        Me.btn_mChamAdd.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mChamAdd.Size = New System.Drawing.Size(109, 34)
        Me.btn_mChamAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mChamAdd.Symbol = ChrW(&HF0C7)
        Me.btn_mChamAdd.SymbolSize = 15.0!
        Me.btn_mChamAdd.TabIndex = 45
        Me.btn_mChamAdd.Text = "참고사항등록"
        '
        'btn_mAdd
        '
        Me.btn_mAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mAdd.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mAdd.Location = New System.Drawing.Point(180, 187)
        Me.btn_mAdd.Name = "btn_mAdd"
        Me.btn_mAdd.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mAdd.Size = New System.Drawing.Size(72, 34)
        Me.btn_mAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mAdd.Symbol = ChrW(&HF0FE)
        Me.btn_mAdd.SymbolSize = 15.0!
        Me.btn_mAdd.TabIndex = 46
        Me.btn_mAdd.Text = "추가"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.Location = New System.Drawing.Point(254, 187)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mExit.Size = New System.Drawing.Size(72, 34)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 47
        Me.btn_mExit.Text = "종료"
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx7.Controls.Add(Me.btn_mChamAdd)
        Me.PanelEx7.Controls.Add(Me.ReInCheckBox)
        Me.PanelEx7.Controls.Add(Me.PanelEx8)
        Me.PanelEx7.Controls.Add(Me.btn_mAdd)
        Me.PanelEx7.Controls.Add(Me.btn_mExit)
        Me.PanelEx7.Controls.Add(Me.LabelX2)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx7.Location = New System.Drawing.Point(397, 0)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Size = New System.Drawing.Size(329, 227)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx7.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 4
        Me.PanelEx7.Text = "PanelEx7"
        '
        'ReInCheckBox
        '
        Me.ReInCheckBox.Location = New System.Drawing.Point(5, 195)
        Me.ReInCheckBox.Name = "ReInCheckBox"
        Me.ReInCheckBox.Properties.Caption = "재입원"
        Me.ReInCheckBox.Size = New System.Drawing.Size(61, 20)
        Me.ReInCheckBox.TabIndex = 80
        '
        'PanelEx8
        '
        Me.PanelEx8.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx8.Controls.Add(Me.mTxt_chamgo)
        Me.PanelEx8.Controls.Add(Me.com_Chamgo)
        Me.PanelEx8.Controls.Add(Me.txt_Ysmyung)
        Me.PanelEx8.Controls.Add(Me.txt_JyDup)
        Me.PanelEx8.Controls.Add(Me.txt_Yscode)
        Me.PanelEx8.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx8.Location = New System.Drawing.Point(5, 18)
        Me.PanelEx8.Name = "PanelEx8"
        Me.PanelEx8.Size = New System.Drawing.Size(320, 163)
        Me.PanelEx8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx8.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx8.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx8.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx8.Style.GradientAngle = 90
        Me.PanelEx8.TabIndex = 76
        '
        'mTxt_chamgo
        '
        Me.mTxt_chamgo.Location = New System.Drawing.Point(5, 50)
        Me.mTxt_chamgo.Name = "mTxt_chamgo"
        Me.mTxt_chamgo.OcxState = CType(resources.GetObject("mTxt_chamgo.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mTxt_chamgo.Size = New System.Drawing.Size(310, 108)
        Me.mTxt_chamgo.TabIndex = 127
        '
        'com_Chamgo
        '
        Me.com_Chamgo.DisplayMember = "Text"
        Me.com_Chamgo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Chamgo.FormattingEnabled = True
        Me.com_Chamgo.ItemHeight = 15
        Me.com_Chamgo.Location = New System.Drawing.Point(5, 27)
        Me.com_Chamgo.Name = "com_Chamgo"
        Me.com_Chamgo.Size = New System.Drawing.Size(310, 21)
        Me.com_Chamgo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.com_Chamgo.TabIndex = 1
        '
        'txt_Ysmyung
        '
        Me.txt_Ysmyung.Border.Class = "TextBoxBorder"
        Me.txt_Ysmyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Ysmyung.Location = New System.Drawing.Point(99, 5)
        Me.txt_Ysmyung.Name = "txt_Ysmyung"
        Me.txt_Ysmyung.PreventEnterBeep = True
        Me.txt_Ysmyung.Size = New System.Drawing.Size(216, 21)
        Me.txt_Ysmyung.TabIndex = 0
        '
        'txt_JyDup
        '
        Me.txt_JyDup.Border.Class = "TextBoxBorder"
        Me.txt_JyDup.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_JyDup.Location = New System.Drawing.Point(63, 5)
        Me.txt_JyDup.Name = "txt_JyDup"
        Me.txt_JyDup.PreventEnterBeep = True
        Me.txt_JyDup.Size = New System.Drawing.Size(35, 21)
        Me.txt_JyDup.TabIndex = 0
        '
        'txt_Yscode
        '
        Me.txt_Yscode.Border.Class = "TextBoxBorder"
        Me.txt_Yscode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Yscode.Location = New System.Drawing.Point(5, 5)
        Me.txt_Yscode.Name = "txt_Yscode"
        Me.txt_Yscode.PreventEnterBeep = True
        Me.txt_Yscode.Size = New System.Drawing.Size(57, 21)
        Me.txt_Yscode.TabIndex = 0
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.Location = New System.Drawing.Point(0, 0)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(329, 18)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 75
        Me.LabelX2.Text = "진료내역참고입력"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PanelEx6
        '
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx6.Controls.Add(Me.sprCode)
        Me.PanelEx6.Controls.Add(Me.LabelX1)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx6.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(397, 227)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 0
        Me.PanelEx6.Text = "PanelEx6"
        '
        'sprCode
        '
        Me.sprCode.AccessibleDescription = "sprCode, Sheet1, Row 0, Column 0, "
        Me.sprCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCode.Location = New System.Drawing.Point(0, 18)
        Me.sprCode.Name = "sprCode"
        Me.sprCode.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCode_Sheet1})
        Me.sprCode.Size = New System.Drawing.Size(397, 209)
        Me.sprCode.TabIndex = 75
        '
        'sprCode_Sheet1
        '
        Me.sprCode_Sheet1.Reset()
        Me.sprCode_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCode_Sheet1.ColumnCount = 4
        Me.sprCode_Sheet1.RowCount = 10
        Me.sprCode_Sheet1.RowHeader.ColumnCount = 0
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "참고사항"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "비고"
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.Columns.Get(0).CellType = TextCellType301
        Me.sprCode_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprCode_Sheet1.Columns.Get(0).Locked = True
        Me.sprCode_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprCode_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(0).Width = 78.0!
        Me.sprCode_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprCode_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprCode_Sheet1.Columns.Get(1).Width = 82.0!
        TextCellType302.Multiline = True
        Me.sprCode_Sheet1.Columns.Get(2).CellType = TextCellType302
        Me.sprCode_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(2).Label = "참고사항"
        Me.sprCode_Sheet1.Columns.Get(2).Tag = "참고사항"
        Me.sprCode_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(2).Width = 215.0!
        TextCellType303.Multiline = True
        Me.sprCode_Sheet1.Columns.Get(3).CellType = TextCellType303
        Me.sprCode_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(3).Label = "비고"
        Me.sprCode_Sheet1.Columns.Get(3).Locked = True
        Me.sprCode_Sheet1.Columns.Get(3).Tag = "비고"
        Me.sprCode_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(3).Width = 120.0!
        Me.sprCode_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCode_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprCode_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.White
        Me.LabelX1.Location = New System.Drawing.Point(0, 0)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(397, 18)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 74
        Me.LabelX1.Text = "참고사항조회"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'tab_Main
        '
        Me.tab_Main.AutoSelectAttachedControl = False
        Me.tab_Main.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tab_Main.ContainerControlProcessDialogKey = True
        Me.tab_Main.ControlBox.CloseBox.Name = ""
        Me.tab_Main.ControlBox.MenuBox.Name = ""
        Me.tab_Main.ControlBox.Name = ""
        Me.tab_Main.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_Main.ControlBox.MenuBox, Me.tab_Main.ControlBox.CloseBox})
        Me.tab_Main.ControlBox.Visible = False
        Me.tab_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.tab_Main.Location = New System.Drawing.Point(0, 0)
        Me.tab_Main.Name = "tab_Main"
        Me.tab_Main.ReorderTabsEnabled = True
        Me.tab_Main.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tab_Main.SelectedTabIndex = 0
        Me.tab_Main.Size = New System.Drawing.Size(726, 28)
        Me.tab_Main.TabCloseButtonHot = Nothing
        Me.tab_Main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab_Main.TabIndex = 93
        Me.tab_Main.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.SingleLineFit
        Me.tab_Main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem4})
        Me.tab_Main.Text = "SuperTabStrip1"
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "명세서참고"
        Me.SuperTabItem3.TextAlignment = CType(DevComponents.DotNetBar.eItemAlignment.Far, System.Nullable(Of DevComponents.DotNetBar.eItemAlignment))
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "진료내역참고"
        Me.SuperTabItem4.TextAlignment = CType(DevComponents.DotNetBar.eItemAlignment.Far, System.Nullable(Of DevComponents.DotNetBar.eItemAlignment))
        '
        'PanelEx16
        '
        Me.PanelEx16.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx16.Controls.Add(Me.PanelEx7)
        Me.PanelEx16.Controls.Add(Me.PanelEx6)
        Me.PanelEx16.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx16.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx16.Location = New System.Drawing.Point(0, 28)
        Me.PanelEx16.Name = "PanelEx16"
        Me.PanelEx16.Size = New System.Drawing.Size(726, 227)
        Me.PanelEx16.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx16.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx16.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx16.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx16.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx16.Style.GradientAngle = 90
        Me.PanelEx16.TabIndex = 94
        Me.PanelEx16.Text = "PanelEx16"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx3.Controls.Add(Me.sprCham1)
        Me.PanelEx3.Controls.Add(Me.sprCham0)
        Me.PanelEx3.Controls.Add(Me.mbarChamgo)
        Me.PanelEx3.Controls.Add(Me.LabelX3)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 255)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(726, 167)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 105
        Me.PanelEx3.Text = "PanelEx3"
        '
        'sprCham1
        '
        Me.sprCham1.AccessibleDescription = "sprCham0, Sheet1, Row 0, Column 0, "
        Me.sprCham1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCham1.Location = New System.Drawing.Point(0, 18)
        Me.sprCham1.Name = "sprCham1"
        Me.sprCham1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCham1_Sheet1})
        Me.sprCham1.Size = New System.Drawing.Size(726, 149)
        Me.sprCham1.TabIndex = 129
        '
        'sprCham1_Sheet1
        '
        Me.sprCham1_Sheet1.Reset()
        Me.sprCham1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCham1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCham1_Sheet1.ColumnCount = 6
        Me.sprCham1_Sheet1.RowCount = 0
        Me.sprCham1_Sheet1.RowHeader.ColumnCount = 0
        Me.sprCham1_Sheet1.ActiveColumnIndex = -1
        Me.sprCham1_Sheet1.ActiveRowIndex = -1
        Me.sprCham1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCham1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCham1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCham1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprCham1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCham1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "분류"
        Me.sprCham1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "약수가코드"
        Me.sprCham1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Dup"
        Me.sprCham1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "참고사항"
        Me.sprCham1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "구분"
        Me.sprCham1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Dup1"
        Me.sprCham1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCham1_Sheet1.Columns.Get(0).CellType = TextCellType304
        Me.sprCham1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCham1_Sheet1.Columns.Get(0).Label = "분류"
        Me.sprCham1_Sheet1.Columns.Get(0).Locked = True
        Me.sprCham1_Sheet1.Columns.Get(0).Tag = "분류"
        Me.sprCham1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCham1_Sheet1.Columns.Get(0).Width = 68.0!
        Me.sprCham1_Sheet1.Columns.Get(1).CellType = TextCellType305
        Me.sprCham1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCham1_Sheet1.Columns.Get(1).Label = "약수가코드"
        Me.sprCham1_Sheet1.Columns.Get(1).Locked = True
        Me.sprCham1_Sheet1.Columns.Get(1).Tag = "약수가코드"
        Me.sprCham1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham1_Sheet1.Columns.Get(1).Width = 86.0!
        Me.sprCham1_Sheet1.Columns.Get(2).CellType = TextCellType306
        Me.sprCham1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCham1_Sheet1.Columns.Get(2).Label = "Dup"
        Me.sprCham1_Sheet1.Columns.Get(2).Locked = True
        Me.sprCham1_Sheet1.Columns.Get(2).Tag = "Dup"
        Me.sprCham1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham1_Sheet1.Columns.Get(2).Width = 50.0!
        TextCellType307.Multiline = True
        TextCellType307.ReadOnly = True
        TextCellType307.WordWrap = True
        Me.sprCham1_Sheet1.Columns.Get(3).CellType = TextCellType307
        Me.sprCham1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCham1_Sheet1.Columns.Get(3).Label = "참고사항"
        Me.sprCham1_Sheet1.Columns.Get(3).Locked = True
        Me.sprCham1_Sheet1.Columns.Get(3).Tag = "참고사항"
        Me.sprCham1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham1_Sheet1.Columns.Get(3).Width = 364.0!
        Me.sprCham1_Sheet1.Columns.Get(4).CellType = TextCellType308
        Me.sprCham1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCham1_Sheet1.Columns.Get(4).Label = "구분"
        Me.sprCham1_Sheet1.Columns.Get(4).Locked = True
        Me.sprCham1_Sheet1.Columns.Get(4).Tag = "구분"
        Me.sprCham1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham1_Sheet1.Columns.Get(4).Width = 45.0!
        Me.sprCham1_Sheet1.Columns.Get(5).CellType = TextCellType309
        Me.sprCham1_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCham1_Sheet1.Columns.Get(5).Label = "Dup1"
        Me.sprCham1_Sheet1.Columns.Get(5).Locked = True
        Me.sprCham1_Sheet1.Columns.Get(5).Tag = "Dup1"
        Me.sprCham1_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.DefaultStyle.Locked = False
        Me.sprCham1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCham1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCham1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCham1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprCham1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCham1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprCham1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCham1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCham1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCham1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCham1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprCham0
        '
        Me.sprCham0.AccessibleDescription = "sprCham0, Sheet1, Row 0, Column 0, "
        Me.sprCham0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCham0.Location = New System.Drawing.Point(0, 18)
        Me.sprCham0.Name = "sprCham0"
        Me.sprCham0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCham0_Sheet1})
        Me.sprCham0.Size = New System.Drawing.Size(726, 149)
        Me.sprCham0.TabIndex = 127
        '
        'sprCham0_Sheet1
        '
        Me.sprCham0_Sheet1.Reset()
        Me.sprCham0_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCham0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCham0_Sheet1.ColumnCount = 6
        Me.sprCham0_Sheet1.RowCount = 0
        Me.sprCham0_Sheet1.RowHeader.ColumnCount = 0
        Me.sprCham0_Sheet1.ActiveColumnIndex = -1
        Me.sprCham0_Sheet1.ActiveRowIndex = -1
        Me.sprCham0_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCham0_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCham0_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCham0_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprCham0_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCham0_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "분류"
        Me.sprCham0_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "약수가코드"
        Me.sprCham0_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Dup"
        Me.sprCham0_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "참고사항"
        Me.sprCham0_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "구분"
        Me.sprCham0_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Dup1"
        Me.sprCham0_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCham0_Sheet1.Columns.Get(0).CellType = TextCellType310
        Me.sprCham0_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCham0_Sheet1.Columns.Get(0).Label = "분류"
        Me.sprCham0_Sheet1.Columns.Get(0).Locked = True
        Me.sprCham0_Sheet1.Columns.Get(0).Tag = "분류"
        Me.sprCham0_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCham0_Sheet1.Columns.Get(0).Width = 68.0!
        Me.sprCham0_Sheet1.Columns.Get(1).CellType = TextCellType311
        Me.sprCham0_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCham0_Sheet1.Columns.Get(1).Label = "약수가코드"
        Me.sprCham0_Sheet1.Columns.Get(1).Locked = True
        Me.sprCham0_Sheet1.Columns.Get(1).Tag = "약수가코드"
        Me.sprCham0_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham0_Sheet1.Columns.Get(1).Width = 86.0!
        Me.sprCham0_Sheet1.Columns.Get(2).CellType = TextCellType312
        Me.sprCham0_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCham0_Sheet1.Columns.Get(2).Label = "Dup"
        Me.sprCham0_Sheet1.Columns.Get(2).Locked = True
        Me.sprCham0_Sheet1.Columns.Get(2).Tag = "Dup"
        Me.sprCham0_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham0_Sheet1.Columns.Get(2).Width = 50.0!
        TextCellType313.Multiline = True
        TextCellType313.ReadOnly = True
        TextCellType313.WordWrap = True
        Me.sprCham0_Sheet1.Columns.Get(3).CellType = TextCellType313
        Me.sprCham0_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCham0_Sheet1.Columns.Get(3).Label = "참고사항"
        Me.sprCham0_Sheet1.Columns.Get(3).Tag = "참고사항"
        Me.sprCham0_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham0_Sheet1.Columns.Get(3).Width = 364.0!
        Me.sprCham0_Sheet1.Columns.Get(4).CellType = TextCellType314
        Me.sprCham0_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCham0_Sheet1.Columns.Get(4).Label = "구분"
        Me.sprCham0_Sheet1.Columns.Get(4).Locked = True
        Me.sprCham0_Sheet1.Columns.Get(4).Tag = "구분"
        Me.sprCham0_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham0_Sheet1.Columns.Get(4).Width = 45.0!
        Me.sprCham0_Sheet1.Columns.Get(5).CellType = TextCellType315
        Me.sprCham0_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCham0_Sheet1.Columns.Get(5).Label = "Dup1"
        Me.sprCham0_Sheet1.Columns.Get(5).Locked = True
        Me.sprCham0_Sheet1.Columns.Get(5).Tag = "Dup1"
        Me.sprCham0_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCham0_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.DefaultStyle.Locked = False
        Me.sprCham0_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCham0_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCham0_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCham0_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprCham0_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCham0_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprCham0_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCham0_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCham0_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCham0_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCham0_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCham0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'mbarChamgo
        '
        Me.mbarChamgo.AntiAlias = True
        Me.mbarChamgo.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.mbarChamgo.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.mbarChamgo.IsMaximized = False
        Me.mbarChamgo.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.pop_Cham, Me.pop_Chamgo})
        Me.mbarChamgo.Location = New System.Drawing.Point(284, 2)
        Me.mbarChamgo.Name = "mbarChamgo"
        Me.mbarChamgo.Size = New System.Drawing.Size(283, 27)
        Me.mbarChamgo.Stretch = True
        Me.mbarChamgo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.mbarChamgo.TabIndex = 126
        Me.mbarChamgo.TabStop = False
        Me.mbarChamgo.Text = "ContextMenuBar1"
        '
        'pop_Cham
        '
        Me.pop_Cham.AutoExpandOnClick = True
        Me.pop_Cham.Name = "pop_Cham"
        Me.pop_Cham.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_ChamDelete, Me.bBtn재입원등록, Me.bBtn재입원취소})
        Me.pop_Cham.Text = "ButtonItem1"
        '
        'btn_ChamDelete
        '
        Me.btn_ChamDelete.Name = "btn_ChamDelete"
        Me.btn_ChamDelete.Text = "참고사항삭제"
        '
        'bBtn재입원등록
        '
        Me.bBtn재입원등록.BeginGroup = True
        Me.bBtn재입원등록.Name = "bBtn재입원등록"
        Me.bBtn재입원등록.Text = "재입원등록"
        '
        'bBtn재입원취소
        '
        Me.bBtn재입원취소.Name = "bBtn재입원취소"
        Me.bBtn재입원취소.Text = "재입원취소"
        '
        'pop_Chamgo
        '
        Me.pop_Chamgo.AutoExpandOnClick = True
        Me.pop_Chamgo.Name = "pop_Chamgo"
        Me.pop_Chamgo.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_ChamGoDelete})
        Me.pop_Chamgo.Text = "ButtonItem1"
        '
        'btn_ChamGoDelete
        '
        Me.btn_ChamGoDelete.Name = "btn_ChamGoDelete"
        Me.btn_ChamGoDelete.Text = "참고사항삭제"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.Location = New System.Drawing.Point(0, 0)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(726, 18)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 75
        Me.LabelX3.Text = "당일 진료내역 참고"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx4.Controls.Add(Me.txt_Info)
        Me.PanelEx4.Controls.Add(Me.lbl_Format)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 422)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(726, 176)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 109
        Me.PanelEx4.Text = "PanelEx4"
        '
        'txt_Info
        '
        Me.txt_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Info.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Info.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Info.Location = New System.Drawing.Point(5, 18)
        Me.txt_Info.Name = "txt_Info"
        Me.txt_Info.Rtf = resources.GetString("txt_Info.Rtf")
        Me.txt_Info.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txt_Info.Size = New System.Drawing.Size(717, 153)
        Me.txt_Info.TabIndex = 76
        Me.txt_Info.Text = "특정내역의 구분코드가 없는 경우에는 기타 줄번호(확장번호)단위의 기타내역에 기재" & Global.Microsoft.VisualBasic.ChrW(10) & " - 평문(FreeText)  " & Global.Microsoft.VisualBasic.ChrW(10) & "※ 영문(700자), 한글(350자)"
        '
        'lbl_Format
        '
        Me.lbl_Format.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_Format.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Format.FontBold = True
        Me.lbl_Format.ForeColor = System.Drawing.Color.Black
        Me.lbl_Format.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Format.Name = "lbl_Format"
        Me.lbl_Format.Size = New System.Drawing.Size(726, 18)
        Me.lbl_Format.SymbolSize = 10.0!
        Me.lbl_Format.TabIndex = 75
        Me.lbl_Format.Text = "형식:S숫자, X:문자, V소숫점"
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx5.Controls.Add(Me.btnHisSearch)
        Me.PanelEx5.Controls.Add(Me.EndDateInput)
        Me.PanelEx5.Controls.Add(Me.dtiSymd)
        Me.PanelEx5.Controls.Add(Me.sprChamgo)
        Me.PanelEx5.Controls.Add(Me.LabelX7)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(0, 598)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(726, 264)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 113
        Me.PanelEx5.Text = "PanelEx5"
        '
        'btnHisSearch
        '
        Me.btnHisSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHisSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHisSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnHisSearch.Location = New System.Drawing.Point(672, 0)
        Me.btnHisSearch.Name = "btnHisSearch"
        Me.btnHisSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnHisSearch.Size = New System.Drawing.Size(51, 22)
        Me.btnHisSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnHisSearch.TabIndex = 131
        Me.btnHisSearch.Text = "조회"
        '
        'EndDateInput
        '
        Me.EndDateInput.AllowEmptyState = False
        Me.EndDateInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EndDateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.EndDateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.EndDateInput.ButtonDropDown.Visible = True
        Me.EndDateInput.IsPopupCalendarOpen = False
        Me.EndDateInput.Location = New System.Drawing.Point(557, 0)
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
        Me.EndDateInput.MonthCalendar.DisplayMonth = New Date(2022, 3, 1, 0, 0, 0, 0)
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.TodayButtonVisible = True
        Me.EndDateInput.Name = "EndDateInput"
        Me.EndDateInput.Size = New System.Drawing.Size(112, 21)
        Me.EndDateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.EndDateInput.TabIndex = 130
        Me.EndDateInput.Value = New Date(2024, 7, 17, 14, 37, 38, 16)
        '
        'dtiSymd
        '
        Me.dtiSymd.AllowEmptyState = False
        Me.dtiSymd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtiSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiSymd.ButtonDropDown.Visible = True
        Me.dtiSymd.IsPopupCalendarOpen = False
        Me.dtiSymd.Location = New System.Drawing.Point(444, 0)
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
        Me.dtiSymd.MonthCalendar.DisplayMonth = New Date(2022, 3, 1, 0, 0, 0, 0)
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtiSymd.Name = "dtiSymd"
        Me.dtiSymd.Size = New System.Drawing.Size(112, 21)
        Me.dtiSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.dtiSymd.TabIndex = 129
        Me.dtiSymd.Value = New Date(2024, 7, 17, 14, 37, 38, 28)
        '
        'sprChamgo
        '
        Me.sprChamgo.AccessibleDescription = "sprChamgo, Sheet1, Row 0, Column 0, "
        Me.sprChamgo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprChamgo.Location = New System.Drawing.Point(0, 20)
        Me.sprChamgo.Name = "sprChamgo"
        Me.sprChamgo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChamgo_Sheet1})
        Me.sprChamgo.Size = New System.Drawing.Size(726, 244)
        Me.sprChamgo.TabIndex = 128
        '
        'sprChamgo_Sheet1
        '
        Me.sprChamgo_Sheet1.Reset()
        Me.sprChamgo_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprChamgo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChamgo_Sheet1.ColumnCount = 7
        Me.sprChamgo_Sheet1.RowCount = 0
        Me.sprChamgo_Sheet1.RowHeader.ColumnCount = 0
        Me.sprChamgo_Sheet1.ActiveColumnIndex = -1
        Me.sprChamgo_Sheet1.ActiveRowIndex = -1
        Me.sprChamgo_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprChamgo_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChamgo_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprChamgo_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprChamgo_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "입력일자"
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "분류"
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "약수가코드"
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Dup"
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "참고사항"
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "구분"
        Me.sprChamgo_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "일자"
        Me.sprChamgo_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprChamgo_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprChamgo_Sheet1.Columns.Get(0).Label = "입력일자"
        Me.sprChamgo_Sheet1.Columns.Get(0).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(0).Tag = "입력일자"
        Me.sprChamgo_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(0).Width = 78.0!
        Me.sprChamgo_Sheet1.Columns.Get(1).CellType = TextCellType316
        Me.sprChamgo_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChamgo_Sheet1.Columns.Get(1).Label = "분류"
        Me.sprChamgo_Sheet1.Columns.Get(1).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(1).Tag = "분류"
        Me.sprChamgo_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprChamgo_Sheet1.Columns.Get(1).Width = 58.0!
        Me.sprChamgo_Sheet1.Columns.Get(2).CellType = TextCellType317
        Me.sprChamgo_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(2).Label = "약수가코드"
        Me.sprChamgo_Sheet1.Columns.Get(2).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(2).Tag = "약수가코드"
        Me.sprChamgo_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(2).Width = 75.0!
        Me.sprChamgo_Sheet1.Columns.Get(3).CellType = TextCellType318
        Me.sprChamgo_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprChamgo_Sheet1.Columns.Get(3).Label = "Dup"
        Me.sprChamgo_Sheet1.Columns.Get(3).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(3).Tag = "Dup"
        Me.sprChamgo_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(3).Width = 43.0!
        TextCellType319.Multiline = True
        TextCellType319.ReadOnly = True
        TextCellType319.WordWrap = True
        Me.sprChamgo_Sheet1.Columns.Get(4).CellType = TextCellType319
        Me.sprChamgo_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(4).Label = "참고사항"
        Me.sprChamgo_Sheet1.Columns.Get(4).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(4).Tag = "참고사항"
        Me.sprChamgo_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(4).Width = 356.0!
        Me.sprChamgo_Sheet1.Columns.Get(5).CellType = TextCellType320
        Me.sprChamgo_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprChamgo_Sheet1.Columns.Get(5).Label = "구분"
        Me.sprChamgo_Sheet1.Columns.Get(5).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(5).Tag = "구분"
        Me.sprChamgo_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(5).Width = 45.0!
        Me.sprChamgo_Sheet1.Columns.Get(6).CellType = TextCellType321
        Me.sprChamgo_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprChamgo_Sheet1.Columns.Get(6).Label = "일자"
        Me.sprChamgo_Sheet1.Columns.Get(6).Locked = True
        Me.sprChamgo_Sheet1.Columns.Get(6).Tag = "일자"
        Me.sprChamgo_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChamgo_Sheet1.Columns.Get(6).Width = 80.0!
        Me.sprChamgo_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.DefaultStyle.Locked = False
        Me.sprChamgo_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprChamgo_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChamgo_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprChamgo_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprChamgo_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChamgo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprChamgo_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChamgo_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprChamgo_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChamgo_Sheet1.SheetCornerStyle.Locked = False
        Me.sprChamgo_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprChamgo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX7.FontBold = True
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(0, 0)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(726, 20)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 76
        Me.LabelX7.Text = "참고사항 전체내역(입원-입원기간, 외래-1년전~해당월)"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'frmConsultation
        '
        Me.ClientSize = New System.Drawing.Size(726, 862)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelEx5)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.PanelEx16)
        Me.Controls.Add(Me.tab_Main)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConsultation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "참고사항"
        Me.TopMost = True
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.ReInCheckBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx8.ResumeLayout(False)
        CType(Me.mTxt_chamgo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx16.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.sprCham1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCham1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCham0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCham0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mbarChamgo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        CType(Me.EndDateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChamgo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChamgo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
