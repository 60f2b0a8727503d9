Partial Class frm당직일지
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer2 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim FlatScrollBarRenderer17 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer18 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer19 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer20 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim GcTextBoxCellType29 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType11 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType12 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType30 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType13 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType14 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim GcTextBoxCellType15 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType16 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType17 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType18 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType19 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType20 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm당직일지))
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.pnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmbStation = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.sprIbList = New FarPoint.Win.Spread.FpSpread()
        Me.sprIbList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.tlpnlText = New System.Windows.Forms.TableLayoutPanel()
        Me.txtInsu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTki = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtIngye = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblTki = New DevComponents.DotNetBar.LabelX()
        Me.lblInsu = New DevComponents.DotNetBar.LabelX()
        Me.lblIngye = New DevComponents.DotNetBar.LabelX()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlTop_Left = New System.Windows.Forms.Panel()
        Me.dtiEtime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblYmd = New DevComponents.DotNetBar.LabelX()
        Me.Calendar = New cspControls.UserCalendar()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.sprHis = New FarPoint.Win.Spread.FpSpread()
        Me.sprHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter5 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.sprPList = New FarPoint.Win.Spread.FpSpread()
        Me.sprPList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter6 = New System.Windows.Forms.Splitter()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.sprChartList = New FarPoint.Win.Spread.FpSpread()
        Me.sprChartList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dtiPTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiPYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.cmbGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblGubun = New DevComponents.DotNetBar.LabelX()
        Me.txtNeyong = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblText = New DevComponents.DotNetBar.LabelX()
        Me.txtBsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblBsCode = New DevComponents.DotNetBar.LabelX()
        Me.txtIbymd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblIbymd = New DevComponents.DotNetBar.LabelX()
        Me.txtWeibgu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblWeibgu = New DevComponents.DotNetBar.LabelX()
        Me.txtAge = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblAge = New DevComponents.DotNetBar.LabelX()
        Me.txtSex = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblSex = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New cspControls.txtChartH()
        Me.lblChart = New DevComponents.DotNetBar.LabelX()
        Me.lblPymd = New DevComponents.DotNetBar.LabelX()
        Me.btnPDelete = New DevComponents.DotNetBar.ButtonX()
        Me.lblPTitle = New DevComponents.DotNetBar.LabelX()
        Me.pnlTitle.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.sprIbList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIbList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.tlpnlText.SuspendLayout()
        Me.pnlTop_Left.SuspendLayout()
        CType(Me.dtiEtime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.sprHis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHis_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.sprPList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.sprChartList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChartList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dtiPTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiPYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(1370, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(75, 26)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "종료"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(1062, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "저장"
        '
        'pnlTitle
        '
        Me.pnlTitle.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTitle.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTitle.Controls.Add(Me.btnPrint)
        Me.pnlTitle.Controls.Add(Me.btnCancel)
        Me.pnlTitle.Controls.Add(Me.btnDelete)
        Me.pnlTitle.Controls.Add(Me.btnSave)
        Me.pnlTitle.Controls.Add(Me.btnExit)
        Me.pnlTitle.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(1449, 32)
        Me.pnlTitle.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTitle.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTitle.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTitle.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTitle.Style.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlTitle.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTitle.Style.GradientAngle = 90
        Me.pnlTitle.Style.MarginLeft = 5
        Me.pnlTitle.TabIndex = 15
        Me.pnlTitle.Text = "당직일지"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(1293, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.TabIndex = 16
        Me.btnPrint.Text = "출력"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(1216, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "취소"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDelete.Location = New System.Drawing.Point(1139, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnDelete.Size = New System.Drawing.Size(75, 26)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "삭제"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(354, 929)
        Me.Panel1.TabIndex = 20
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.cmbStation)
        Me.Panel7.Controls.Add(Me.LabelX3)
        Me.Panel7.Controls.Add(Me.cmbJinchal)
        Me.Panel7.Controls.Add(Me.LabelX2)
        Me.Panel7.Controls.Add(Me.sprIbList)
        Me.Panel7.Controls.Add(Me.LabelX18)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(354, 929)
        Me.Panel7.TabIndex = 3
        '
        'cmbStation
        '
        Me.cmbStation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStation.DisplayMember = "Text"
        Me.cmbStation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbStation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStation.FormattingEnabled = True
        Me.cmbStation.ItemHeight = 18
        Me.cmbStation.Location = New System.Drawing.Point(228, 30)
        Me.cmbStation.Name = "cmbStation"
        Me.cmbStation.Size = New System.Drawing.Size(120, 24)
        Me.cmbStation.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbStation.TabIndex = 28
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(194, 32)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(34, 21)
        Me.LabelX3.TabIndex = 30
        Me.LabelX3.Text = "병동"
        '
        'cmbJinchal
        '
        Me.cmbJinchal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 18
        Me.cmbJinchal.Location = New System.Drawing.Point(228, 3)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(120, 24)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbJinchal.TabIndex = 27
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(181, 5)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(47, 21)
        Me.LabelX2.TabIndex = 29
        Me.LabelX2.Text = "진료실"
        '
        'sprIbList
        '
        Me.sprIbList.AccessibleDescription = "sprIbList, Sheet1, Row 0, Column 0, "
        Me.sprIbList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIbList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIbList.FocusRenderer = EnhancedFocusIndicatorRenderer2
        Me.sprIbList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprIbList.HorizontalScrollBar.Name = ""
        Me.sprIbList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprIbList.Location = New System.Drawing.Point(0, 56)
        Me.sprIbList.Name = "sprIbList"
        Me.sprIbList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIbList_Sheet1})
        Me.sprIbList.Size = New System.Drawing.Size(354, 873)
        Me.sprIbList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprIbList.TabIndex = 2
        '
        'sprIbList_Sheet1
        '
        Me.sprIbList_Sheet1.Reset()
        Me.sprIbList_Sheet1.SheetName = "Sheet1"
        Me.sprIbList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIbList_Sheet1.ColumnCount = 5
        Me.sprIbList_Sheet1.RowCount = 1
        Me.sprIbList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprIbList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "병실"
        Me.sprIbList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트"
        Me.sprIbList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자"
        Me.sprIbList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성/나이"
        Me.sprIbList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprIbList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbList_Sheet1.Columns.Get(0).Label = "병실"
        Me.sprIbList_Sheet1.Columns.Get(0).Locked = True
        Me.sprIbList_Sheet1.Columns.Get(0).Tag = "병실"
        Me.sprIbList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(0).Width = 55.0!
        Me.sprIbList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbList_Sheet1.Columns.Get(1).Label = "차트"
        Me.sprIbList_Sheet1.Columns.Get(1).Locked = True
        Me.sprIbList_Sheet1.Columns.Get(1).Tag = "차트"
        Me.sprIbList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbList_Sheet1.Columns.Get(2).Label = "수진자"
        Me.sprIbList_Sheet1.Columns.Get(2).Locked = True
        Me.sprIbList_Sheet1.Columns.Get(2).Tag = "수진자"
        Me.sprIbList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(3).Label = "성/나이"
        Me.sprIbList_Sheet1.Columns.Get(3).Locked = True
        Me.sprIbList_Sheet1.Columns.Get(3).Tag = "성/나이"
        Me.sprIbList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(3).Width = 50.0!
        Me.sprIbList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(4).Label = "입원일자"
        Me.sprIbList_Sheet1.Columns.Get(4).Locked = True
        Me.sprIbList_Sheet1.Columns.Get(4).Tag = "입원일자"
        Me.sprIbList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbList_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprIbList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.DefaultStyle.Locked = False
        Me.sprIbList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprIbList_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprIbList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprIbList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprIbList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprIbList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX18
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX18.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX18.ForeColor = System.Drawing.Color.Navy
        Me.LabelX18.Location = New System.Drawing.Point(0, 0)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(354, 56)
        Me.LabelX18.Symbol = Global.Microsoft.VisualBasic.ChrW(61446)
        Me.LabelX18.SymbolSize = 13.0!
        Me.LabelX18.TabIndex = 1
        Me.LabelX18.Text = "입원환자리스트"
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(354, 32)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(3, 929)
        Me.Splitter4.TabIndex = 23
        Me.Splitter4.TabStop = False
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.tlpnlText)
        Me.pnlTop.Controls.Add(Me.Splitter1)
        Me.pnlTop.Controls.Add(Me.pnlTop_Left)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(357, 32)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1092, 244)
        Me.pnlTop.TabIndex = 24
        '
        'tlpnlText
        '
        Me.tlpnlText.ColumnCount = 3
        Me.tlpnlText.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpnlText.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpnlText.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpnlText.Controls.Add(Me.txtInsu, 0, 1)
        Me.tlpnlText.Controls.Add(Me.txtTki, 0, 1)
        Me.tlpnlText.Controls.Add(Me.txtIngye, 0, 1)
        Me.tlpnlText.Controls.Add(Me.lblTki, 0, 0)
        Me.tlpnlText.Controls.Add(Me.lblInsu, 0, 0)
        Me.tlpnlText.Controls.Add(Me.lblIngye, 0, 0)
        Me.tlpnlText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpnlText.Location = New System.Drawing.Point(317, 0)
        Me.tlpnlText.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpnlText.Name = "tlpnlText"
        Me.tlpnlText.RowCount = 2
        Me.tlpnlText.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpnlText.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpnlText.Size = New System.Drawing.Size(775, 244)
        Me.tlpnlText.TabIndex = 15
        '
        'txtInsu
        '
        Me.txtInsu.Border.Class = "TextBoxBorder"
        Me.txtInsu.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInsu.Location = New System.Drawing.Point(2, 30)
        Me.txtInsu.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtInsu.Multiline = True
        Me.txtInsu.Name = "txtInsu"
        Me.txtInsu.PreventEnterBeep = True
        Me.txtInsu.ReadOnly = True
        Me.txtInsu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInsu.Size = New System.Drawing.Size(254, 214)
        Me.txtInsu.TabIndex = 10
        '
        'txtTki
        '
        Me.txtTki.Border.Class = "TextBoxBorder"
        Me.txtTki.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTki.Location = New System.Drawing.Point(260, 30)
        Me.txtTki.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtTki.Multiline = True
        Me.txtTki.Name = "txtTki"
        Me.txtTki.PreventEnterBeep = True
        Me.txtTki.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTki.Size = New System.Drawing.Size(254, 214)
        Me.txtTki.TabIndex = 9
        '
        'txtIngye
        '
        Me.txtIngye.Border.Class = "TextBoxBorder"
        Me.txtIngye.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIngye.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIngye.Location = New System.Drawing.Point(518, 30)
        Me.txtIngye.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtIngye.Multiline = True
        Me.txtIngye.Name = "txtIngye"
        Me.txtIngye.PreventEnterBeep = True
        Me.txtIngye.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngye.Size = New System.Drawing.Size(255, 214)
        Me.txtIngye.TabIndex = 8
        '
        'lblTki
        '
        Me.lblTki.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTki.BackgroundStyle.BorderBottomWidth = 1
        Me.lblTki.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblTki.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTki.BackgroundStyle.BorderLeftWidth = 1
        Me.lblTki.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTki.BackgroundStyle.BorderRightWidth = 1
        Me.lblTki.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTki.BackgroundStyle.BorderTopWidth = 1
        Me.lblTki.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTki.ForeColor = System.Drawing.Color.Navy
        Me.lblTki.Location = New System.Drawing.Point(260, 2)
        Me.lblTki.Margin = New System.Windows.Forms.Padding(2)
        Me.lblTki.Name = "lblTki"
        Me.lblTki.Size = New System.Drawing.Size(254, 26)
        Me.lblTki.TabIndex = 7
        Me.lblTki.Text = "특이사항"
        Me.lblTki.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'lblInsu
        '
        Me.lblInsu.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblInsu.BackgroundStyle.BorderBottomWidth = 1
        Me.lblInsu.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblInsu.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblInsu.BackgroundStyle.BorderLeftWidth = 1
        Me.lblInsu.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblInsu.BackgroundStyle.BorderRightWidth = 1
        Me.lblInsu.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblInsu.BackgroundStyle.BorderTopWidth = 1
        Me.lblInsu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblInsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInsu.ForeColor = System.Drawing.Color.Navy
        Me.lblInsu.Location = New System.Drawing.Point(2, 2)
        Me.lblInsu.Margin = New System.Windows.Forms.Padding(2)
        Me.lblInsu.Name = "lblInsu"
        Me.lblInsu.Size = New System.Drawing.Size(254, 26)
        Me.lblInsu.TabIndex = 6
        Me.lblInsu.Text = "인수사항"
        Me.lblInsu.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'lblIngye
        '
        Me.lblIngye.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIngye.BackgroundStyle.BorderBottomWidth = 1
        Me.lblIngye.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblIngye.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIngye.BackgroundStyle.BorderLeftWidth = 1
        Me.lblIngye.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIngye.BackgroundStyle.BorderRightWidth = 1
        Me.lblIngye.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIngye.BackgroundStyle.BorderTopWidth = 1
        Me.lblIngye.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIngye.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIngye.ForeColor = System.Drawing.Color.Navy
        Me.lblIngye.Location = New System.Drawing.Point(518, 2)
        Me.lblIngye.Margin = New System.Windows.Forms.Padding(2)
        Me.lblIngye.Name = "lblIngye"
        Me.lblIngye.Size = New System.Drawing.Size(255, 26)
        Me.lblIngye.TabIndex = 5
        Me.lblIngye.Text = "인계사항"
        Me.lblIngye.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(314, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 244)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pnlTop_Left
        '
        Me.pnlTop_Left.Controls.Add(Me.dtiEtime)
        Me.pnlTop_Left.Controls.Add(Me.dtiTime)
        Me.pnlTop_Left.Controls.Add(Me.dtiEymd)
        Me.pnlTop_Left.Controls.Add(Me.dtiYmd)
        Me.pnlTop_Left.Controls.Add(Me.lblYmd)
        Me.pnlTop_Left.Controls.Add(Me.Calendar)
        Me.pnlTop_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTop_Left.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop_Left.Name = "pnlTop_Left"
        Me.pnlTop_Left.Size = New System.Drawing.Size(314, 244)
        Me.pnlTop_Left.TabIndex = 0
        '
        'dtiEtime
        '
        Me.dtiEtime.AllowEmptyState = False
        Me.dtiEtime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtiEtime.AutoOverwrite = False
        Me.dtiEtime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiEtime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEtime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiEtime.CustomFormat = "HH:mm"
        Me.dtiEtime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiEtime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiEtime.IsPopupCalendarOpen = False
        Me.dtiEtime.Location = New System.Drawing.Point(253, 30)
        Me.dtiEtime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEtime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiEtime.MonthCalendar.ClearButtonVisible = True
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiEtime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEtime.MonthCalendar.DisplayMonth = New Date(2020, 9, 1, 0, 0, 0, 0)
        Me.dtiEtime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiEtime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEtime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiEtime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEtime.MonthCalendar.TodayButtonVisible = True
        Me.dtiEtime.Name = "dtiEtime"
        Me.dtiEtime.Size = New System.Drawing.Size(57, 23)
        Me.dtiEtime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiEtime.TabIndex = 14
        Me.dtiEtime.Value = New Date(2020, 9, 17, 17, 19, 31, 363)
        '
        'dtiTime
        '
        Me.dtiTime.AllowEmptyState = False
        Me.dtiTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtiTime.AutoOverwrite = False
        Me.dtiTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiTime.CustomFormat = "HH:mm"
        Me.dtiTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiTime.IsPopupCalendarOpen = False
        Me.dtiTime.Location = New System.Drawing.Point(253, 4)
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
        Me.dtiTime.MonthCalendar.DisplayMonth = New Date(2020, 9, 1, 0, 0, 0, 0)
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiTime.Name = "dtiTime"
        Me.dtiTime.Size = New System.Drawing.Size(57, 23)
        Me.dtiTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiTime.TabIndex = 13
        Me.dtiTime.Value = New Date(2020, 9, 17, 17, 19, 31, 409)
        '
        'dtiEymd
        '
        Me.dtiEymd.AllowEmptyState = False
        Me.dtiEymd.AutoOverwrite = False
        Me.dtiEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiEymd.ButtonDropDown.Visible = True
        Me.dtiEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiEymd.IsPopupCalendarOpen = False
        Me.dtiEymd.Location = New System.Drawing.Point(80, 30)
        Me.dtiEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiEymd.MonthCalendar.ClearButtonVisible = True
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.MonthCalendar.DisplayMonth = New Date(2020, 9, 1, 0, 0, 0, 0)
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtiEymd.Name = "dtiEymd"
        Me.dtiEymd.Size = New System.Drawing.Size(171, 23)
        Me.dtiEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiEymd.TabIndex = 12
        Me.dtiEymd.Value = New Date(2020, 9, 17, 17, 19, 31, 447)
        '
        'dtiYmd
        '
        Me.dtiYmd.AllowEmptyState = False
        Me.dtiYmd.AutoOverwrite = False
        Me.dtiYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiYmd.ButtonDropDown.Visible = True
        Me.dtiYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiYmd.IsPopupCalendarOpen = False
        Me.dtiYmd.Location = New System.Drawing.Point(80, 4)
        Me.dtiYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.DisplayMonth = New Date(2020, 9, 1, 0, 0, 0, 0)
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiYmd.Name = "dtiYmd"
        Me.dtiYmd.Size = New System.Drawing.Size(171, 23)
        Me.dtiYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiYmd.TabIndex = 11
        Me.dtiYmd.Value = New Date(2020, 9, 17, 17, 19, 31, 481)
        '
        'lblYmd
        '
        Me.lblYmd.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblYmd.BackgroundStyle.BorderBottomWidth = 1
        Me.lblYmd.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblYmd.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblYmd.BackgroundStyle.BorderLeftWidth = 1
        Me.lblYmd.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblYmd.BackgroundStyle.BorderRightWidth = 1
        Me.lblYmd.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblYmd.BackgroundStyle.BorderTopWidth = 1
        Me.lblYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblYmd.ForeColor = System.Drawing.Color.Navy
        Me.lblYmd.Location = New System.Drawing.Point(3, 4)
        Me.lblYmd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblYmd.Name = "lblYmd"
        Me.lblYmd.Size = New System.Drawing.Size(75, 49)
        Me.lblYmd.TabIndex = 4
        Me.lblYmd.Text = "당직일시"
        Me.lblYmd.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Calendar
        '
        Me.Calendar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Calendar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Calendar.columnWidthPercent_Left = 60
        Me.Calendar.columnWidthPercent_Right = 40
        Me.Calendar.EndDate = New Date(CType(0, Long))
        Me.Calendar.Location = New System.Drawing.Point(3, 56)
        Me.Calendar.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.Size = New System.Drawing.Size(311, 187)
        Me.Calendar.StartDate = New Date(CType(0, Long))
        Me.Calendar.TabIndex = 0
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(357, 276)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(1092, 3)
        Me.Splitter3.TabIndex = 25
        Me.Splitter3.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.sprHis)
        Me.Panel6.Controls.Add(Me.LabelX5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(357, 279)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(314, 682)
        Me.Panel6.TabIndex = 27
        '
        'sprHis
        '
        Me.sprHis.AccessibleDescription = "sprHis, Sheet1, Row 0, Column 0, "
        Me.sprHis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHis.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHis.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHis.HorizontalScrollBar.Renderer = FlatScrollBarRenderer17
        Me.sprHis.Location = New System.Drawing.Point(0, 26)
        Me.sprHis.Name = "sprHis"
        Me.sprHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHis_Sheet1})
        Me.sprHis.Size = New System.Drawing.Size(314, 656)
        Me.sprHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprHis.TabIndex = 1
        Me.sprHis.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHis.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHis.VerticalScrollBar.Renderer = FlatScrollBarRenderer18
        '
        'sprHis_Sheet1
        '
        Me.sprHis_Sheet1.Reset()
        Me.sprHis_Sheet1.SheetName = "Sheet1"
        Me.sprHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHis_Sheet1.ColumnCount = 4
        Me.sprHis_Sheet1.RowCount = 1
        Me.sprHis_Sheet1.RowHeader.ColumnCount = 0
        Me.sprHis_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprHis_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "당직일자"
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "의사명"
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "시작시간"
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "종료시간"
        Me.sprHis_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprHis_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(0).Label = "당직일자"
        Me.sprHis_Sheet1.Columns.Get(0).Locked = True
        Me.sprHis_Sheet1.Columns.Get(0).Tag = "당직일자"
        Me.sprHis_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(0).Width = 75.0!
        Me.sprHis_Sheet1.Columns.Get(1).CellType = TextCellType3
        Me.sprHis_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(1).Label = "의사명"
        Me.sprHis_Sheet1.Columns.Get(1).Locked = True
        Me.sprHis_Sheet1.Columns.Get(1).Tag = "의사명"
        Me.sprHis_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(1).Width = 75.0!
        Me.sprHis_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.sprHis_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(2).Label = "시작시간"
        Me.sprHis_Sheet1.Columns.Get(2).Locked = True
        Me.sprHis_Sheet1.Columns.Get(2).Tag = "시작시간"
        Me.sprHis_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(2).Width = 70.0!
        Me.sprHis_Sheet1.Columns.Get(3).CellType = TextCellType6
        Me.sprHis_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(3).Label = "종료시간"
        Me.sprHis_Sheet1.Columns.Get(3).Locked = True
        Me.sprHis_Sheet1.Columns.Get(3).Tag = "종료시간"
        Me.sprHis_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(3).Width = 70.0!
        Me.sprHis_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHis_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHis_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHis_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHis_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHis_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHis_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX5.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.Navy
        Me.LabelX5.Location = New System.Drawing.Point(0, 0)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(314, 26)
        Me.LabelX5.Symbol = Global.Microsoft.VisualBasic.ChrW(61446)
        Me.LabelX5.SymbolSize = 13.0!
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "당직 과거력"
        '
        'Splitter5
        '
        Me.Splitter5.Location = New System.Drawing.Point(671, 279)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(3, 682)
        Me.Splitter5.TabIndex = 28
        Me.Splitter5.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Splitter6)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Splitter2)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(674, 279)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(775, 682)
        Me.Panel2.TabIndex = 29
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.sprPList)
        Me.Panel5.Controls.Add(Me.LabelX16)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 148)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(775, 319)
        Me.Panel5.TabIndex = 9
        '
        'sprPList
        '
        Me.sprPList.AccessibleDescription = "sprPList, Sheet1, Row 0, Column 0, "
        Me.sprPList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprPList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprPList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprPList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer19
        Me.sprPList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPList.Location = New System.Drawing.Point(0, 26)
        Me.sprPList.Name = "sprPList"
        Me.sprPList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPList_Sheet1})
        Me.sprPList.Size = New System.Drawing.Size(775, 293)
        Me.sprPList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprPList.TabIndex = 6
        Me.sprPList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprPList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprPList.VerticalScrollBar.Renderer = FlatScrollBarRenderer20
        '
        'sprPList_Sheet1
        '
        Me.sprPList_Sheet1.Reset()
        Me.sprPList_Sheet1.SheetName = "Sheet1"
        Me.sprPList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPList_Sheet1.ColumnCount = 6
        Me.sprPList_Sheet1.RowCount = 1
        Me.sprPList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprPList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "작성일자"
        Me.sprPList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprPList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.sprPList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자명"
        Me.sprPList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "구분"
        Me.sprPList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "처치내용"
        Me.sprPList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        GcTextBoxCellType29.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType29.ClearCollection = True
        GcTextBoxCellType29.Multiline = True
        GcTextBoxCellType29.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprPList_Sheet1.Columns.Get(0).CellType = GcTextBoxCellType29
        Me.sprPList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(0).Label = "작성일자"
        Me.sprPList_Sheet1.Columns.Get(0).Locked = True
        Me.sprPList_Sheet1.Columns.Get(0).Tag = "작성일자"
        Me.sprPList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(0).Width = 75.0!
        GcTextBoxCellType11.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType11.ClearCollection = True
        GcTextBoxCellType11.Multiline = True
        GcTextBoxCellType11.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprPList_Sheet1.Columns.Get(1).CellType = GcTextBoxCellType11
        Me.sprPList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprPList_Sheet1.Columns.Get(1).Locked = True
        Me.sprPList_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprPList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(1).Width = 45.0!
        GcTextBoxCellType12.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType12.ClearCollection = True
        GcTextBoxCellType12.Multiline = True
        GcTextBoxCellType12.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprPList_Sheet1.Columns.Get(2).CellType = GcTextBoxCellType12
        Me.sprPList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(2).Label = "차트번호"
        Me.sprPList_Sheet1.Columns.Get(2).Locked = True
        Me.sprPList_Sheet1.Columns.Get(2).Tag = "차트번호"
        Me.sprPList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(2).Width = 65.0!
        GcTextBoxCellType30.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType30.ClearCollection = True
        GcTextBoxCellType30.Multiline = True
        GcTextBoxCellType30.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprPList_Sheet1.Columns.Get(3).CellType = GcTextBoxCellType30
        Me.sprPList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPList_Sheet1.Columns.Get(3).Label = "수진자명"
        Me.sprPList_Sheet1.Columns.Get(3).Locked = True
        Me.sprPList_Sheet1.Columns.Get(3).Tag = "수진자명"
        Me.sprPList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(3).Width = 65.0!
        GcTextBoxCellType13.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType13.ClearCollection = True
        GcTextBoxCellType13.Multiline = True
        GcTextBoxCellType13.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprPList_Sheet1.Columns.Get(4).CellType = GcTextBoxCellType13
        Me.sprPList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPList_Sheet1.Columns.Get(4).Label = "구분"
        Me.sprPList_Sheet1.Columns.Get(4).Locked = True
        Me.sprPList_Sheet1.Columns.Get(4).Tag = "구분"
        Me.sprPList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPList_Sheet1.Columns.Get(4).Width = 50.0!
        GcTextBoxCellType14.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType14.ClearCollection = True
        GcTextBoxCellType14.Multiline = True
        GcTextBoxCellType14.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprPList_Sheet1.Columns.Get(5).CellType = GcTextBoxCellType14
        Me.sprPList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPList_Sheet1.Columns.Get(5).Label = "처치내용"
        Me.sprPList_Sheet1.Columns.Get(5).Locked = True
        Me.sprPList_Sheet1.Columns.Get(5).Tag = "처치내용"
        Me.sprPList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPList_Sheet1.Columns.Get(5).Width = 420.0!
        Me.sprPList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.DefaultStyle.Locked = False
        Me.sprPList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprPList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprPList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprPList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprPList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX16
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX16.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX16.ForeColor = System.Drawing.Color.Navy
        Me.LabelX16.Location = New System.Drawing.Point(0, 0)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(775, 26)
        Me.LabelX16.Symbol = Global.Microsoft.VisualBasic.ChrW(61446)
        Me.LabelX16.SymbolSize = 13.0!
        Me.LabelX16.TabIndex = 1
        Me.LabelX16.Text = "환자 처치리스트"
        '
        'Splitter6
        '
        Me.Splitter6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter6.Location = New System.Drawing.Point(0, 467)
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.Size = New System.Drawing.Size(775, 2)
        Me.Splitter6.TabIndex = 8
        Me.Splitter6.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.sprChartList)
        Me.Panel8.Controls.Add(Me.LabelX1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 469)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(775, 213)
        Me.Panel8.TabIndex = 7
        '
        'sprChartList
        '
        Me.sprChartList.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprChartList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprChartList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprChartList.FocusRenderer = EnhancedFocusIndicatorRenderer2
        Me.sprChartList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprChartList.HorizontalScrollBar.Name = ""
        Me.sprChartList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.sprChartList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprChartList.Location = New System.Drawing.Point(0, 26)
        Me.sprChartList.Name = "sprChartList"
        Me.sprChartList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChartList_Sheet1})
        Me.sprChartList.Size = New System.Drawing.Size(775, 187)
        Me.sprChartList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprChartList.TabIndex = 6
        '
        'sprChartList_Sheet1
        '
        Me.sprChartList_Sheet1.Reset()
        Me.sprChartList_Sheet1.SheetName = "Sheet1"
        Me.sprChartList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChartList_Sheet1.ColumnCount = 6
        Me.sprChartList_Sheet1.RowCount = 1
        Me.sprChartList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprChartList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "작성일자"
        Me.sprChartList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprChartList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprChartList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "의사명"
        Me.sprChartList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "구분"
        Me.sprChartList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "처치내용"
        Me.sprChartList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        GcTextBoxCellType15.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType15.ClearCollection = True
        GcTextBoxCellType15.Multiline = True
        GcTextBoxCellType15.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprChartList_Sheet1.Columns.Get(0).CellType = GcTextBoxCellType15
        Me.sprChartList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(0).Label = "작성일자"
        Me.sprChartList_Sheet1.Columns.Get(0).Locked = True
        Me.sprChartList_Sheet1.Columns.Get(0).Tag = "작성일자"
        Me.sprChartList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(0).Width = 75.0!
        GcTextBoxCellType16.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType16.ClearCollection = True
        GcTextBoxCellType16.Multiline = True
        GcTextBoxCellType16.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprChartList_Sheet1.Columns.Get(1).CellType = GcTextBoxCellType16
        Me.sprChartList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprChartList_Sheet1.Columns.Get(1).Locked = True
        Me.sprChartList_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprChartList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(1).Width = 45.0!
        GcTextBoxCellType17.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType17.ClearCollection = True
        GcTextBoxCellType17.Multiline = True
        GcTextBoxCellType17.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprChartList_Sheet1.Columns.Get(2).CellType = GcTextBoxCellType17
        Me.sprChartList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChartList_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprChartList_Sheet1.Columns.Get(2).Locked = True
        Me.sprChartList_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprChartList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(2).Width = 65.0!
        GcTextBoxCellType18.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType18.ClearCollection = True
        GcTextBoxCellType18.Multiline = True
        GcTextBoxCellType18.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprChartList_Sheet1.Columns.Get(3).CellType = GcTextBoxCellType18
        Me.sprChartList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChartList_Sheet1.Columns.Get(3).Label = "의사명"
        Me.sprChartList_Sheet1.Columns.Get(3).Locked = True
        Me.sprChartList_Sheet1.Columns.Get(3).Tag = "의사명"
        Me.sprChartList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(3).Width = 65.0!
        GcTextBoxCellType19.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType19.ClearCollection = True
        GcTextBoxCellType19.Multiline = True
        GcTextBoxCellType19.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprChartList_Sheet1.Columns.Get(4).CellType = GcTextBoxCellType19
        Me.sprChartList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChartList_Sheet1.Columns.Get(4).Label = "구분"
        Me.sprChartList_Sheet1.Columns.Get(4).Locked = True
        Me.sprChartList_Sheet1.Columns.Get(4).Tag = "구분"
        Me.sprChartList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChartList_Sheet1.Columns.Get(4).Width = 50.0!
        GcTextBoxCellType20.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType20.ClearCollection = True
        GcTextBoxCellType20.Multiline = True
        GcTextBoxCellType20.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprChartList_Sheet1.Columns.Get(5).CellType = GcTextBoxCellType20
        Me.sprChartList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChartList_Sheet1.Columns.Get(5).Label = "처치내용"
        Me.sprChartList_Sheet1.Columns.Get(5).Locked = True
        Me.sprChartList_Sheet1.Columns.Get(5).Tag = "처치내용"
        Me.sprChartList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprChartList_Sheet1.Columns.Get(5).Width = 420.0!
        Me.sprChartList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.DefaultStyle.Locked = False
        Me.sprChartList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.InactiveCaption
        Me.sprChartList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChartList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChartList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChartList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprChartList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprChartList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChartList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprChartList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkViolet
        Me.LabelX1.Location = New System.Drawing.Point(0, 0)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(775, 26)
        Me.LabelX1.Symbol = Global.Microsoft.VisualBasic.ChrW(61446)
        Me.LabelX1.SymbolSize = 13.0!
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "환자 처치과거력"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 146)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(775, 2)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.btnPDelete)
        Me.Panel3.Controls.Add(Me.lblPTitle)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(775, 146)
        Me.Panel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.dtiPTime)
        Me.Panel4.Controls.Add(Me.dtiPYmd)
        Me.Panel4.Controls.Add(Me.cmbGubun)
        Me.Panel4.Controls.Add(Me.lblGubun)
        Me.Panel4.Controls.Add(Me.txtNeyong)
        Me.Panel4.Controls.Add(Me.lblText)
        Me.Panel4.Controls.Add(Me.txtBsCode)
        Me.Panel4.Controls.Add(Me.lblBsCode)
        Me.Panel4.Controls.Add(Me.txtIbymd)
        Me.Panel4.Controls.Add(Me.lblIbymd)
        Me.Panel4.Controls.Add(Me.txtWeibgu)
        Me.Panel4.Controls.Add(Me.lblWeibgu)
        Me.Panel4.Controls.Add(Me.txtAge)
        Me.Panel4.Controls.Add(Me.lblAge)
        Me.Panel4.Controls.Add(Me.txtSex)
        Me.Panel4.Controls.Add(Me.lblSex)
        Me.Panel4.Controls.Add(Me.txtChart)
        Me.Panel4.Controls.Add(Me.lblChart)
        Me.Panel4.Controls.Add(Me.lblPymd)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(775, 120)
        Me.Panel4.TabIndex = 17
        '
        'dtiPTime
        '
        Me.dtiPTime.AllowEmptyState = False
        Me.dtiPTime.AutoOverwrite = False
        Me.dtiPTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiPTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiPTime.CustomFormat = "HH:mm"
        Me.dtiPTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiPTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiPTime.IsPopupCalendarOpen = False
        Me.dtiPTime.Location = New System.Drawing.Point(188, 31)
        Me.dtiPTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiPTime.MonthCalendar.ClearButtonVisible = True
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiPTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPTime.MonthCalendar.DisplayMonth = New Date(2020, 9, 1, 0, 0, 0, 0)
        Me.dtiPTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiPTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiPTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiPTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiPTime.Name = "dtiPTime"
        Me.dtiPTime.Size = New System.Drawing.Size(55, 23)
        Me.dtiPTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiPTime.TabIndex = 27
        Me.dtiPTime.Value = New Date(2020, 9, 17, 17, 19, 31, 755)
        '
        'dtiPYmd
        '
        Me.dtiPYmd.AllowEmptyState = False
        Me.dtiPYmd.AutoOverwrite = False
        Me.dtiPYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiPYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiPYmd.ButtonDropDown.Visible = True
        Me.dtiPYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiPYmd.IsPopupCalendarOpen = False
        Me.dtiPYmd.Location = New System.Drawing.Point(73, 31)
        Me.dtiPYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiPYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiPYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPYmd.MonthCalendar.DisplayMonth = New Date(2020, 9, 1, 0, 0, 0, 0)
        Me.dtiPYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiPYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiPYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiPYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiPYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiPYmd.Name = "dtiPYmd"
        Me.dtiPYmd.Size = New System.Drawing.Size(112, 23)
        Me.dtiPYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiPYmd.TabIndex = 26
        Me.dtiPYmd.Value = New Date(2020, 9, 17, 17, 19, 31, 785)
        '
        'cmbGubun
        '
        Me.cmbGubun.DisplayMember = "Text"
        Me.cmbGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGubun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGubun.FormattingEnabled = True
        Me.cmbGubun.ItemHeight = 18
        Me.cmbGubun.Location = New System.Drawing.Point(307, 31)
        Me.cmbGubun.Name = "cmbGubun"
        Me.cmbGubun.Size = New System.Drawing.Size(112, 24)
        Me.cmbGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbGubun.TabIndex = 25
        '
        'lblGubun
        '
        Me.lblGubun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblGubun.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblGubun.BackgroundStyle.BorderBottomWidth = 1
        Me.lblGubun.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblGubun.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblGubun.BackgroundStyle.BorderLeftWidth = 1
        Me.lblGubun.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblGubun.BackgroundStyle.BorderRightWidth = 1
        Me.lblGubun.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblGubun.BackgroundStyle.BorderTopWidth = 1
        Me.lblGubun.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblGubun.ForeColor = System.Drawing.Color.Navy
        Me.lblGubun.Location = New System.Drawing.Point(247, 31)
        Me.lblGubun.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblGubun.Name = "lblGubun"
        Me.lblGubun.Size = New System.Drawing.Size(57, 23)
        Me.lblGubun.TabIndex = 24
        Me.lblGubun.Text = "구분"
        Me.lblGubun.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtNeyong
        '
        Me.txtNeyong.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNeyong.Border.Class = "TextBoxBorder"
        Me.txtNeyong.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNeyong.Location = New System.Drawing.Point(73, 58)
        Me.txtNeyong.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtNeyong.Multiline = True
        Me.txtNeyong.Name = "txtNeyong"
        Me.txtNeyong.PreventEnterBeep = True
        Me.txtNeyong.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNeyong.Size = New System.Drawing.Size(696, 56)
        Me.txtNeyong.TabIndex = 23
        '
        'lblText
        '
        Me.lblText.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblText.BackgroundStyle.BorderBottomWidth = 1
        Me.lblText.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblText.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblText.BackgroundStyle.BorderLeftWidth = 1
        Me.lblText.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblText.BackgroundStyle.BorderRightWidth = 1
        Me.lblText.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblText.BackgroundStyle.BorderTopWidth = 1
        Me.lblText.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblText.ForeColor = System.Drawing.Color.Navy
        Me.lblText.Location = New System.Drawing.Point(3, 58)
        Me.lblText.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(68, 23)
        Me.lblText.TabIndex = 22
        Me.lblText.Text = "처치내용"
        Me.lblText.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtBsCode
        '
        Me.txtBsCode.Border.Class = "TextBoxBorder"
        Me.txtBsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBsCode.Location = New System.Drawing.Point(660, 4)
        Me.txtBsCode.Name = "txtBsCode"
        Me.txtBsCode.PreventEnterBeep = True
        Me.txtBsCode.ReadOnly = True
        Me.txtBsCode.Size = New System.Drawing.Size(99, 23)
        Me.txtBsCode.TabIndex = 21
        '
        'lblBsCode
        '
        Me.lblBsCode.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblBsCode.BackgroundStyle.BorderBottomWidth = 1
        Me.lblBsCode.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblBsCode.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblBsCode.BackgroundStyle.BorderLeftWidth = 1
        Me.lblBsCode.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblBsCode.BackgroundStyle.BorderRightWidth = 1
        Me.lblBsCode.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblBsCode.BackgroundStyle.BorderTopWidth = 1
        Me.lblBsCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBsCode.ForeColor = System.Drawing.Color.Navy
        Me.lblBsCode.Location = New System.Drawing.Point(620, 4)
        Me.lblBsCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblBsCode.Name = "lblBsCode"
        Me.lblBsCode.Size = New System.Drawing.Size(36, 23)
        Me.lblBsCode.TabIndex = 20
        Me.lblBsCode.Text = "병실"
        Me.lblBsCode.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtIbymd
        '
        Me.txtIbymd.Border.Class = "TextBoxBorder"
        Me.txtIbymd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIbymd.Location = New System.Drawing.Point(526, 4)
        Me.txtIbymd.Name = "txtIbymd"
        Me.txtIbymd.PreventEnterBeep = True
        Me.txtIbymd.ReadOnly = True
        Me.txtIbymd.Size = New System.Drawing.Size(88, 23)
        Me.txtIbymd.TabIndex = 19
        '
        'lblIbymd
        '
        Me.lblIbymd.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIbymd.BackgroundStyle.BorderBottomWidth = 1
        Me.lblIbymd.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblIbymd.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIbymd.BackgroundStyle.BorderLeftWidth = 1
        Me.lblIbymd.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIbymd.BackgroundStyle.BorderRightWidth = 1
        Me.lblIbymd.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblIbymd.BackgroundStyle.BorderTopWidth = 1
        Me.lblIbymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIbymd.ForeColor = System.Drawing.Color.Navy
        Me.lblIbymd.Location = New System.Drawing.Point(466, 4)
        Me.lblIbymd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblIbymd.Name = "lblIbymd"
        Me.lblIbymd.Size = New System.Drawing.Size(57, 23)
        Me.lblIbymd.TabIndex = 18
        Me.lblIbymd.Text = "입원일자"
        Me.lblIbymd.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtWeibgu
        '
        Me.txtWeibgu.Border.Class = "TextBoxBorder"
        Me.txtWeibgu.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWeibgu.Location = New System.Drawing.Point(422, 4)
        Me.txtWeibgu.Name = "txtWeibgu"
        Me.txtWeibgu.PreventEnterBeep = True
        Me.txtWeibgu.ReadOnly = True
        Me.txtWeibgu.Size = New System.Drawing.Size(38, 23)
        Me.txtWeibgu.TabIndex = 17
        '
        'lblWeibgu
        '
        Me.lblWeibgu.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblWeibgu.BackgroundStyle.BorderBottomWidth = 1
        Me.lblWeibgu.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblWeibgu.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblWeibgu.BackgroundStyle.BorderLeftWidth = 1
        Me.lblWeibgu.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblWeibgu.BackgroundStyle.BorderRightWidth = 1
        Me.lblWeibgu.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblWeibgu.BackgroundStyle.BorderTopWidth = 1
        Me.lblWeibgu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblWeibgu.ForeColor = System.Drawing.Color.Navy
        Me.lblWeibgu.Location = New System.Drawing.Point(383, 4)
        Me.lblWeibgu.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblWeibgu.Name = "lblWeibgu"
        Me.lblWeibgu.Size = New System.Drawing.Size(36, 23)
        Me.lblWeibgu.TabIndex = 16
        Me.lblWeibgu.Text = "외/입"
        Me.lblWeibgu.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtAge
        '
        Me.txtAge.Border.Class = "TextBoxBorder"
        Me.txtAge.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAge.Location = New System.Drawing.Point(349, 4)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.PreventEnterBeep = True
        Me.txtAge.ReadOnly = True
        Me.txtAge.Size = New System.Drawing.Size(28, 23)
        Me.txtAge.TabIndex = 15
        '
        'lblAge
        '
        Me.lblAge.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblAge.BackgroundStyle.BorderBottomWidth = 1
        Me.lblAge.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblAge.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblAge.BackgroundStyle.BorderLeftWidth = 1
        Me.lblAge.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblAge.BackgroundStyle.BorderRightWidth = 1
        Me.lblAge.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblAge.BackgroundStyle.BorderTopWidth = 1
        Me.lblAge.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAge.ForeColor = System.Drawing.Color.Navy
        Me.lblAge.Location = New System.Drawing.Point(310, 4)
        Me.lblAge.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(36, 23)
        Me.lblAge.TabIndex = 14
        Me.lblAge.Text = "나이"
        Me.lblAge.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtSex
        '
        Me.txtSex.Border.Class = "TextBoxBorder"
        Me.txtSex.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSex.Location = New System.Drawing.Point(276, 4)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.PreventEnterBeep = True
        Me.txtSex.ReadOnly = True
        Me.txtSex.Size = New System.Drawing.Size(28, 23)
        Me.txtSex.TabIndex = 13
        '
        'lblSex
        '
        Me.lblSex.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblSex.BackgroundStyle.BorderBottomWidth = 1
        Me.lblSex.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblSex.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblSex.BackgroundStyle.BorderLeftWidth = 1
        Me.lblSex.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblSex.BackgroundStyle.BorderRightWidth = 1
        Me.lblSex.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblSex.BackgroundStyle.BorderTopWidth = 1
        Me.lblSex.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSex.ForeColor = System.Drawing.Color.Navy
        Me.lblSex.Location = New System.Drawing.Point(247, 4)
        Me.lblSex.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(27, 23)
        Me.lblSex.TabIndex = 12
        Me.lblSex.Text = "성"
        Me.lblSex.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtChart
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.ButtonCustom.Symbol = Global.Microsoft.VisualBasic.ChrW(61453)
        Me.txtChart.ButtonCustom.Visible = True
        Me.txtChart.ButtonCustom2.Symbol = Global.Microsoft.VisualBasic.ChrW(61442)
        Me.txtChart.ButtonCustom2.Visible = True
        Me.txtChart.Location = New System.Drawing.Point(73, 4)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(170, 23)
        Me.txtChart.TabIndex = 11
        '
        'lblChart
        '
        Me.lblChart.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblChart.BackgroundStyle.BorderBottomWidth = 1
        Me.lblChart.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblChart.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblChart.BackgroundStyle.BorderLeftWidth = 1
        Me.lblChart.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblChart.BackgroundStyle.BorderRightWidth = 1
        Me.lblChart.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblChart.BackgroundStyle.BorderTopWidth = 1
        Me.lblChart.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblChart.ForeColor = System.Drawing.Color.Navy
        Me.lblChart.Location = New System.Drawing.Point(3, 4)
        Me.lblChart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(68, 23)
        Me.lblChart.TabIndex = 10
        Me.lblChart.Text = "차트번호"
        Me.lblChart.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'lblPymd
        '
        Me.lblPymd.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblPymd.BackgroundStyle.BorderBottomWidth = 1
        Me.lblPymd.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblPymd.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblPymd.BackgroundStyle.BorderLeftWidth = 1
        Me.lblPymd.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblPymd.BackgroundStyle.BorderRightWidth = 1
        Me.lblPymd.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblPymd.BackgroundStyle.BorderTopWidth = 1
        Me.lblPymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPymd.ForeColor = System.Drawing.Color.Navy
        Me.lblPymd.Location = New System.Drawing.Point(3, 31)
        Me.lblPymd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPymd.Name = "lblPymd"
        Me.lblPymd.Size = New System.Drawing.Size(68, 23)
        Me.lblPymd.TabIndex = 5
        Me.lblPymd.Text = "작성일자"
        Me.lblPymd.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'btnPDelete
        '
        Me.btnPDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDelete.BackColor = System.Drawing.Color.Maroon
        Me.btnPDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.DarkPurpleWithBackground
        Me.btnPDelete.Location = New System.Drawing.Point(719, 2)
        Me.btnPDelete.Name = "btnPDelete"
        Me.btnPDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPDelete.Size = New System.Drawing.Size(51, 22)
        Me.btnPDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPDelete.TabIndex = 16
        Me.btnPDelete.Text = "삭제"
        Me.btnPDelete.TextColor = System.Drawing.Color.White
        '
        'lblPTitle
        '
        Me.lblPTitle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPTitle.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblPTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblPTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblPTitle.Name = "lblPTitle"
        Me.lblPTitle.Size = New System.Drawing.Size(775, 26)
        Me.lblPTitle.Symbol = Global.Microsoft.VisualBasic.ChrW(61446)
        Me.lblPTitle.SymbolSize = 13.0!
        Me.lblPTitle.TabIndex = 1
        Me.lblPTitle.Text = "환자 처치내용"
        '
        'frm당직일지
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1449, 961)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTitle)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm당직일지"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "당직일지"
        Me.pnlTitle.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.sprIbList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIbList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.tlpnlText.ResumeLayout(False)
        Me.pnlTop_Left.ResumeLayout(False)
        CType(Me.dtiEtime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiEymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.sprHis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHis_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.sprPList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.sprChartList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChartList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.dtiPTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiPYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
