Partial Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheopData))
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.chk탕전료사용 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkWardCode = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkJaboCode = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnClear = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnOk = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.iiCheop = New System.Windows.Forms.NumericUpDown()
        Me.iiPack = New DevComponents.Editors.IntegerInput()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtOrderChamgo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txtKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblKumak = New System.Windows.Forms.Label()
        Me.iiCC = New DevComponents.Editors.IntegerInput()
        Me.iiChongto = New DevComponents.Editors.IntegerInput()
        Me.iiHaesu = New DevComponents.Editors.IntegerInput()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.bBtn사용자코드가져오기 = New DevExpress.XtraBars.BarButtonItem()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.pnlRightBottom = New System.Windows.Forms.Panel()
        Me.spr = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlCar = New System.Windows.Forms.Panel()
        Me.btnReason = New DevComponents.DotNetBar.ButtonX()
        Me.btnConsent = New DevComponents.DotNetBar.ButtonX()
        Me.btn사고접수번호별내역 = New DevComponents.DotNetBar.ButtonX()
        Me.btn환자별내역 = New DevComponents.DotNetBar.ButtonX()
        Me.btn처방방제분류 = New DevComponents.DotNetBar.ButtonX()
        Me.btn변증코드 = New DevComponents.DotNetBar.ButtonX()
        Me.chkNotSubmit = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbSkCodes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmb탕전기관 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtReason = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.chk환자동의여부 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStatus = New DevExpress.XtraEditors.CheckEdit()
        Me.cmb처방방제분류 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmb변증코드 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmb탕전유형 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAcceptNO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlRightTop = New System.Windows.Forms.Panel()
        Me.lblTYsCode = New System.Windows.Forms.Label()
        Me.txtTYsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnUserCodeDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUserCode = New DevExpress.XtraEditors.DropDownButton()
        Me.popUserCode = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtjYsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnBaseYsCode = New DevComponents.DotNetBar.ButtonX()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtbYsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lbljYsCode = New System.Windows.Forms.Label()
        Me.txtBunryu1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGubun = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHanja = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtChMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChamgo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtChCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprOrder = New FarPoint.Win.Spread.FpSpread()
        Me.sprOrder_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.tabList = New DevComponents.DotNetBar.SuperTabControl()
        Me.spnlHistory = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnlUser = New System.Windows.Forms.Panel()
        Me.sprListUser = New FarPoint.Win.Spread.FpSpread()
        Me.sprListUser_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmbPeriod = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbSearchUser = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtSearchUser = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.stabiHistory = New DevComponents.DotNetBar.SuperTabItem()
        Me.spnlUser = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiUser = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprSymptom = New FarPoint.Win.Spread.FpSpread()
        Me.sprSymptom_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmbBunryu2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblGubun = New System.Windows.Forms.Label()
        Me.cmbBunryu1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSearch = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.stabiBase = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprYakjae = New FarPoint.Win.Spread.FpSpread()
        Me.sprYakjae_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.pnlTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.iiCheop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiChongto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiHaesu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.pnlRightBottom.SuspendLayout()
        CType(Me.spr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCar.SuspendLayout()
        CType(Me.chkNotSubmit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk환자동의여부.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightTop.SuspendLayout()
        CType(Me.popUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOrder_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabList.SuspendLayout()
        Me.spnlHistory.SuspendLayout()
        Me.pnlUser.SuspendLayout()
        CType(Me.sprListUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprListUser_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprSymptom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSymptom_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.sprYakjae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYakjae_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.pnlTop.Controls.Add(Me.chk탕전료사용)
        Me.pnlTop.Controls.Add(Me.chkWardCode)
        Me.pnlTop.Controls.Add(Me.chkJaboCode)
        Me.pnlTop.Controls.Add(Me.btnClear)
        Me.pnlTop.Controls.Add(Me.btnPrint)
        Me.pnlTop.Controls.Add(Me.btnOk)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Controls.Add(Me.PictureBox1)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(831, 33)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 79
        '
        'chk탕전료사용
        '
        Me.chk탕전료사용.AutoSize = True
        '
        '
        '
        Me.chk탕전료사용.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk탕전료사용.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk탕전료사용.Location = New System.Drawing.Point(260, 8)
        Me.chk탕전료사용.Name = "chk탕전료사용"
        Me.chk탕전료사용.Size = New System.Drawing.Size(160, 18)
        Me.chk탕전료사용.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk탕전료사용.TabIndex = 84
        Me.chk탕전료사용.Text = "자동차보험 탕전료 추가"
        Me.chk탕전료사용.TextColor = System.Drawing.Color.Maroon
        Me.chk탕전료사용.Visible = False
        '
        'chkWardCode
        '
        Me.chkWardCode.AutoSize = True
        '
        '
        '
        Me.chkWardCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkWardCode.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkWardCode.Location = New System.Drawing.Point(148, 8)
        Me.chkWardCode.Name = "chkWardCode"
        Me.chkWardCode.Size = New System.Drawing.Size(106, 18)
        Me.chkWardCode.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkWardCode.TabIndex = 83
        Me.chkWardCode.Text = "병동코드 사용"
        Me.chkWardCode.TextColor = System.Drawing.Color.Maroon
        '
        'chkJaboCode
        '
        Me.chkJaboCode.AutoSize = True
        '
        '
        '
        Me.chkJaboCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkJaboCode.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkJaboCode.Location = New System.Drawing.Point(7, 8)
        Me.chkJaboCode.Name = "chkJaboCode"
        Me.chkJaboCode.Size = New System.Drawing.Size(135, 18)
        Me.chkJaboCode.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkJaboCode.TabIndex = 82
        Me.chkJaboCode.Text = "청구코드 기능 사용"
        Me.chkJaboCode.TextColor = System.Drawing.Color.Maroon
        '
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClear.Location = New System.Drawing.Point(499, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnClear.Size = New System.Drawing.Size(95, 27)
        Me.btnClear.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnClear.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF021)
        Me.btnClear.SymbolSize = 15.0!
        Me.btnClear.TabIndex = 52
        Me.btnClear.Text = "새로작성"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(597, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(75, 27)
        Me.btnPrint.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnPrint.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF016)
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 51
        Me.btnPrint.Text = "출력"
        '
        'btnOk
        '
        Me.btnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOk.Location = New System.Drawing.Point(676, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnOk.Size = New System.Drawing.Size(75, 27)
        Me.btnOk.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnOk.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF00C)
        Me.btnOk.SymbolSize = 15.0!
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "입력"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(753, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(75, 27)
        Me.btnExit.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnExit.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "종료"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(453, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 21)
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx4.Controls.Add(Me.iiCheop)
        Me.PanelEx4.Controls.Add(Me.iiPack)
        Me.PanelEx4.Controls.Add(Me.Label14)
        Me.PanelEx4.Controls.Add(Me.Label18)
        Me.PanelEx4.Controls.Add(Me.txtOrderChamgo)
        Me.PanelEx4.Controls.Add(Me.txtKumak)
        Me.PanelEx4.Controls.Add(Me.lblKumak)
        Me.PanelEx4.Controls.Add(Me.iiCC)
        Me.PanelEx4.Controls.Add(Me.iiChongto)
        Me.PanelEx4.Controls.Add(Me.iiHaesu)
        Me.PanelEx4.Controls.Add(Me.Label15)
        Me.PanelEx4.Controls.Add(Me.Label13)
        Me.PanelEx4.Controls.Add(Me.Label12)
        Me.PanelEx4.Controls.Add(Me.Label11)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx4.Location = New System.Drawing.Point(0, 695)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(831, 60)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 97
        '
        'iiCheop
        '
        Me.iiCheop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iiCheop.DecimalPlaces = 2
        Me.iiCheop.Location = New System.Drawing.Point(767, 5)
        Me.iiCheop.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.iiCheop.Name = "iiCheop"
        Me.iiCheop.Size = New System.Drawing.Size(57, 21)
        Me.iiCheop.TabIndex = 6
        Me.iiCheop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.iiCheop.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'iiPack
        '
        Me.iiPack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.iiPack.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiPack.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiPack.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiPack.Location = New System.Drawing.Point(698, 5)
        Me.iiPack.MaxValue = 99
        Me.iiPack.MinValue = 1
        Me.iiPack.Name = "iiPack"
        Me.iiPack.ShowUpDown = True
        Me.iiPack.Size = New System.Drawing.Size(45, 21)
        Me.iiPack.TabIndex = 5
        Me.iiPack.Value = 1
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(674, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 12)
        Me.Label14.TabIndex = 67
        Me.Label14.Text = "팩:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "지시사항"
        '
        'txtOrderChamgo
        '
        Me.txtOrderChamgo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtOrderChamgo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtOrderChamgo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtOrderChamgo.Location = New System.Drawing.Point(64, 5)
        Me.txtOrderChamgo.Name = "txtOrderChamgo"
        Me.txtOrderChamgo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched" &
    "20 10.0.26100}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtOrderChamgo.Size = New System.Drawing.Size(330, 48)
        Me.txtOrderChamgo.TabIndex = 1
        '
        'txtKumak
        '
        Me.txtKumak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtKumak.Border.Class = "TextBoxBorder"
        Me.txtKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtKumak.Location = New System.Drawing.Point(710, 32)
        Me.txtKumak.Name = "txtKumak"
        Me.txtKumak.PreventEnterBeep = True
        Me.txtKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtKumak.TabIndex = 7
        Me.txtKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKumak
        '
        Me.lblKumak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKumak.AutoSize = True
        Me.lblKumak.Location = New System.Drawing.Point(674, 36)
        Me.lblKumak.Name = "lblKumak"
        Me.lblKumak.Size = New System.Drawing.Size(33, 12)
        Me.lblKumak.TabIndex = 77
        Me.lblKumak.Text = "금액:"
        '
        'iiCC
        '
        Me.iiCC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.iiCC.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiCC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiCC.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiCC.Location = New System.Drawing.Point(432, 5)
        Me.iiCC.MaxValue = 9999
        Me.iiCC.MinValue = 0
        Me.iiCC.Name = "iiCC"
        Me.iiCC.ShowUpDown = True
        Me.iiCC.Size = New System.Drawing.Size(63, 21)
        Me.iiCC.TabIndex = 2
        '
        'iiChongto
        '
        Me.iiChongto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.iiChongto.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiChongto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiChongto.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiChongto.Location = New System.Drawing.Point(627, 5)
        Me.iiChongto.MaxValue = 99
        Me.iiChongto.MinValue = 1
        Me.iiChongto.Name = "iiChongto"
        Me.iiChongto.ShowUpDown = True
        Me.iiChongto.Size = New System.Drawing.Size(45, 21)
        Me.iiChongto.TabIndex = 4
        Me.iiChongto.Value = 1
        '
        'iiHaesu
        '
        Me.iiHaesu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.iiHaesu.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiHaesu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiHaesu.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiHaesu.Location = New System.Drawing.Point(532, 5)
        Me.iiHaesu.MaxValue = 99
        Me.iiHaesu.MinValue = 1
        Me.iiHaesu.Name = "iiHaesu"
        Me.iiHaesu.ShowUpDown = True
        Me.iiHaesu.Size = New System.Drawing.Size(45, 21)
        Me.iiHaesu.TabIndex = 3
        Me.iiHaesu.Value = 1
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(401, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 12)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "CC:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(746, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 12)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "첩:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(579, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 12)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "총일수:"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(497, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 12)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "횟수:"
        '
        'BarManager1
        '
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("UserCode", New System.Guid("9b977f1c-aa55-4df4-b320-c0d7f2e19ac1"))})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bBtn사용자코드가져오기})
        Me.BarManager1.MaxItemId = 1
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(831, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 755)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(831, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 755)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(831, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 755)
        '
        'bBtn사용자코드가져오기
        '
        Me.bBtn사용자코드가져오기.Caption = "사용자코드 가져오기"
        Me.bBtn사용자코드가져오기.Id = 0
        Me.bBtn사용자코드가져오기.Name = "bBtn사용자코드가져오기"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx2.Controls.Add(Me.pnlRightBottom)
        Me.PanelEx2.Controls.Add(Me.pnlCar)
        Me.PanelEx2.Controls.Add(Me.pnlRightTop)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelEx2.Location = New System.Drawing.Point(329, 33)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(502, 662)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 164
        Me.PanelEx2.Text = "PanelEx2"
        '
        'pnlRightBottom
        '
        Me.pnlRightBottom.Controls.Add(Me.spr)
        Me.pnlRightBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRightBottom.Location = New System.Drawing.Point(0, 330)
        Me.pnlRightBottom.Name = "pnlRightBottom"
        Me.pnlRightBottom.Size = New System.Drawing.Size(502, 332)
        Me.pnlRightBottom.TabIndex = 77
        '
        'spr
        '
        Me.spr.AccessibleDescription = "spr, Sheet1, Row 0, Column 0"
        Me.spr.AllowDragDrop = True
        Me.spr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
    End Sub

End Class
