Partial Class frmHerbsCarConsent
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType10 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHerbsCarConsent))
        Me.pnlRight = New DevExpress.XtraEditors.PanelControl()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnPadSetup = New DevComponents.DotNetBar.ButtonX()
        Me.grpConsent5 = New System.Windows.Forms.GroupBox()
        Me.optSign2 = New System.Windows.Forms.RadioButton()
        Me.optSign1 = New System.Windows.Forms.RadioButton()
        Me.optSign0 = New System.Windows.Forms.RadioButton()
        Me.grpSign = New System.Windows.Forms.GroupBox()
        Me.btnSignClear = New DevComponents.DotNetBar.ButtonX()
        Me.btnSign = New DevComponents.DotNetBar.ButtonX()
        Me.imgSign = New System.Windows.Forms.PictureBox()
        Me.txtName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRelation = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpUnder14 = New System.Windows.Forms.GroupBox()
        Me.opt법정대리인_동의않음 = New System.Windows.Forms.RadioButton()
        Me.opt법정대리인_동의 = New System.Windows.Forms.RadioButton()
        Me.txtGuardTel = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtGuardName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpConsent4 = New System.Windows.Forms.GroupBox()
        Me.opt민감정보제3자제공_동의않음 = New System.Windows.Forms.RadioButton()
        Me.opt민감정보제3자제공_동의 = New System.Windows.Forms.RadioButton()
        Me.grpConsent3 = New System.Windows.Forms.GroupBox()
        Me.opt개인정보제3자제공_동의않음 = New System.Windows.Forms.RadioButton()
        Me.opt개인정보제3자제공_동의 = New System.Windows.Forms.RadioButton()
        Me.grpConsent2 = New System.Windows.Forms.GroupBox()
        Me.opt민감정보_동의않음 = New System.Windows.Forms.RadioButton()
        Me.opt민감정보_동의 = New System.Windows.Forms.RadioButton()
        Me.grpConsent1 = New System.Windows.Forms.GroupBox()
        Me.opt개인정보_동의않음 = New System.Windows.Forms.RadioButton()
        Me.opt개인정보_동의 = New System.Windows.Forms.RadioButton()
        Me.btnOk = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlFill = New DevExpress.XtraEditors.PanelControl()
        Me.sprForm = New FarPoint.Win.Spread.FpSpread()
        Me.sprForm_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chkCheckAll = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        Me.grpConsent5.SuspendLayout()
        Me.grpSign.SuspendLayout()
        CType(Me.imgSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUnder14.SuspendLayout()
        Me.grpConsent4.SuspendLayout()
        Me.grpConsent3.SuspendLayout()
        Me.grpConsent2.SuspendLayout()
        Me.grpConsent1.SuspendLayout()
        CType(Me.pnlFill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFill.SuspendLayout()
        CType(Me.sprForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprForm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.chkCheckAll)
        Me.pnlRight.Controls.Add(Me.btnPrint)
        Me.pnlRight.Controls.Add(Me.btnCancel)
        Me.pnlRight.Controls.Add(Me.btnPadSetup)
        Me.pnlRight.Controls.Add(Me.grpConsent5)
        Me.pnlRight.Controls.Add(Me.grpSign)
        Me.pnlRight.Controls.Add(Me.txtName)
        Me.pnlRight.Controls.Add(Me.Label2)
        Me.pnlRight.Controls.Add(Me.txtRelation)
        Me.pnlRight.Controls.Add(Me.Label3)
        Me.pnlRight.Controls.Add(Me.grpUnder14)
        Me.pnlRight.Controls.Add(Me.grpConsent4)
        Me.pnlRight.Controls.Add(Me.grpConsent3)
        Me.pnlRight.Controls.Add(Me.grpConsent2)
        Me.pnlRight.Controls.Add(Me.grpConsent1)
        Me.pnlRight.Controls.Add(Me.btnOk)
        Me.pnlRight.Controls.Add(Me.btnExit)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(723, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(253, 889)
        Me.pnlRight.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(141, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(55, 22)
        Me.btnPrint.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnPrint.Symbol = ChrW(&HF00C)
        Me.btnPrint.SymbolColor = System.Drawing.Color.Blue
        Me.btnPrint.SymbolSize = 10.0!
        Me.btnPrint.TabIndex = 473
        Me.btnPrint.Text = "출력"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancel.Enabled = False
        Me.btnCancel.Location = New System.Drawing.Point(62, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(78, 22)
        Me.btnCancel.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnCancel.Symbol = ChrW(&HF00D)
        Me.btnCancel.SymbolColor = System.Drawing.Color.Red
        Me.btnCancel.SymbolSize = 10.0!
        Me.btnCancel.TabIndex = 472
        Me.btnCancel.Text = "동의취소"
        '
        'btnPadSetup
        '
        Me.btnPadSetup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPadSetup.BackColor = System.Drawing.Color.PowderBlue
        Me.btnPadSetup.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnPadSetup.CustomColorName = "MyColors1"
        Me.btnPadSetup.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPadSetup.Location = New System.Drawing.Point(13, 588)
        Me.btnPadSetup.Name = "btnPadSetup"
        Me.btnPadSetup.Size = New System.Drawing.Size(117, 20)
        Me.btnPadSetup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPadSetup.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnPadSetup.TabIndex = 471
        Me.btnPadSetup.Text = "서명패드 설정"
        Me.btnPadSetup.TextColor = System.Drawing.Color.MidnightBlue
        Me.btnPadSetup.Visible = False
        '
        'grpConsent5
        '
        Me.grpConsent5.Controls.Add(Me.optSign2)
        Me.grpConsent5.Controls.Add(Me.optSign1)
        Me.grpConsent5.Controls.Add(Me.optSign0)
        Me.grpConsent5.Location = New System.Drawing.Point(10, 519)
        Me.grpConsent5.Name = "grpConsent5"
        Me.grpConsent5.Size = New System.Drawing.Size(220, 52)
        Me.grpConsent5.TabIndex = 463
        Me.grpConsent5.TabStop = False
        Me.grpConsent5.Text = "서명방법"
        '
        'optSign2
        '
        Me.optSign2.AutoSize = True
        Me.optSign2.Location = New System.Drawing.Point(154, 24)
        Me.optSign2.Name = "optSign2"
        Me.optSign2.Size = New System.Drawing.Size(59, 16)
        Me.optSign2.TabIndex = 2
        Me.optSign2.Tag = "2"
        Me.optSign2.Text = "마우스"
        Me.optSign2.UseVisualStyleBackColor = True
        '
        'optSign1
        '
        Me.optSign1.AutoSize = True
        Me.optSign1.Location = New System.Drawing.Point(71, 24)
        Me.optSign1.Name = "optSign1"
        Me.optSign1.Size = New System.Drawing.Size(71, 16)
        Me.optSign1.TabIndex = 1
        Me.optSign1.Tag = "1"
        Me.optSign1.Text = "사인패드"
        Me.optSign1.UseVisualStyleBackColor = True
        '
        'optSign0
        '
        Me.optSign0.AutoSize = True
        Me.optSign0.Checked = True
        Me.optSign0.Location = New System.Drawing.Point(16, 24)
        Me.optSign0.Name = "optSign0"
        Me.optSign0.Size = New System.Drawing.Size(47, 16)
        Me.optSign0.TabIndex = 0
        Me.optSign0.TabStop = True
        Me.optSign0.Tag = "0"
        Me.optSign0.Text = "안함"
        Me.optSign0.UseVisualStyleBackColor = True
        '
        'grpSign
        '
        Me.grpSign.Controls.Add(Me.btnSignClear)
        Me.grpSign.Controls.Add(Me.btnSign)
        Me.grpSign.Controls.Add(Me.imgSign)
        Me.grpSign.Location = New System.Drawing.Point(11, 589)
        Me.grpSign.Name = "grpSign"
        Me.grpSign.Size = New System.Drawing.Size(220, 127)
        Me.grpSign.TabIndex = 462
        Me.grpSign.TabStop = False
        Me.grpSign.Text = "서명"
        Me.grpSign.Visible = False
        '
        'btnSignClear
        '
        Me.btnSignClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSignClear.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnSignClear.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnSignClear.CustomColorName = "MyColors1"
        Me.btnSignClear.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSignClear.Location = New System.Drawing.Point(136, 55)
        Me.btnSignClear.Name = "btnSignClear"
        Me.btnSignClear.Size = New System.Drawing.Size(72, 24)
        Me.btnSignClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSignClear.Symbol = ChrW(&HF01E)
        Me.btnSignClear.SymbolColor = System.Drawing.Color.White
        Me.btnSignClear.SymbolSize = 12.0!
        Me.btnSignClear.TabIndex = 462
        Me.btnSignClear.TabStop = False
        Me.btnSignClear.Text = "초기화"
        Me.btnSignClear.TextColor = System.Drawing.Color.White
        '
        'btnSign
        '
        Me.btnSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSign.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnSign.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnSign.CustomColorName = "MyColors1"
        Me.btnSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSign.Location = New System.Drawing.Point(136, 25)
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(72, 24)
        Me.btnSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSign.Symbol = ChrW(&HF040)
        Me.btnSign.SymbolColor = System.Drawing.Color.White
        Me.btnSign.SymbolSize = 12.0!
        Me.btnSign.TabIndex = 461
        Me.btnSign.TabStop = False
        Me.btnSign.Text = "사인"
        Me.btnSign.TextColor = System.Drawing.Color.White
        '
        'imgSign
        '
        Me.imgSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgSign.Location = New System.Drawing.Point(32, 25)
        Me.imgSign.Name = "imgSign"
        Me.imgSign.Size = New System.Drawing.Size(92, 92)
        Me.imgSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSign.TabIndex = 460
        Me.imgSign.TabStop = False
        '
        'txtName
        '
        Me.txtName.Border.Class = "TextBoxBorder"
        Me.txtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtName.Location = New System.Drawing.Point(95, 484)
        Me.txtName.Name = "txtName"
        Me.txtName.PreventEnterBeep = True
        Me.txtName.Size = New System.Drawing.Size(122, 21)
        Me.txtName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(41, 488)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "성명"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRelation
        '
        Me.txtRelation.Border.Class = "TextBoxBorder"
        Me.txtRelation.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRelation.Location = New System.Drawing.Point(95, 457)
        Me.txtRelation.Name = "txtRelation"
        Me.txtRelation.PreventEnterBeep = True
        Me.txtRelation.Size = New System.Drawing.Size(122, 21)
        Me.txtRelation.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 461)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 12)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "환자와의 관계"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpUnder14
        '
        Me.grpUnder14.Controls.Add(Me.opt법정대리인_동의않음)
        Me.grpUnder14.Controls.Add(Me.opt법정대리인_동의)
        Me.grpUnder14.Controls.Add(Me.txtGuardTel)
        Me.grpUnder14.Controls.Add(Me.Label1)
        Me.grpUnder14.Controls.Add(Me.txtGuardName)
        Me.grpUnder14.Controls.Add(Me.Label8)
        Me.grpUnder14.Location = New System.Drawing.Point(11, 311)
        Me.grpUnder14.Name = "grpUnder14"
        Me.grpUnder14.Size = New System.Drawing.Size(220, 112)
        Me.grpUnder14.TabIndex = 8
        Me.grpUnder14.TabStop = False
        Me.grpUnder14.Text = "미성년자(만 14세미만)-법정대리인"
        '
        'opt법정대리인_동의않음
        '
        Me.opt법정대리인_동의않음.AutoSize = True
        Me.opt법정대리인_동의않음.Location = New System.Drawing.Point(70, 82)
        Me.opt법정대리인_동의않음.Name = "opt법정대리인_동의않음"
        Me.opt법정대리인_동의않음.Size = New System.Drawing.Size(99, 16)
        Me.opt법정대리인_동의않음.TabIndex = 73
        Me.opt법정대리인_동의않음.Text = "동의하지 않음"
        Me.opt법정대리인_동의않음.UseVisualStyleBackColor = True
        '
        'opt법정대리인_동의
        '
        Me.opt법정대리인_동의.AutoSize = True
        Me.opt법정대리인_동의.Checked = True
        Me.opt법정대리인_동의.Location = New System.Drawing.Point(15, 82)
        Me.opt법정대리인_동의.Name = "opt법정대리인_동의"
        Me.opt법정대리인_동의.Size = New System.Drawing.Size(47, 16)
        Me.opt법정대리인_동의.TabIndex = 72
        Me.opt법정대리인_동의.TabStop = True
        Me.opt법정대리인_동의.Text = "동의"
        Me.opt법정대리인_동의.UseVisualStyleBackColor = True
        '
        'txtGuardTel
        '
        Me.txtGuardTel.Border.Class = "TextBoxBorder"
        Me.txtGuardTel.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGuardTel.Location = New System.Drawing.Point(84, 51)
        Me.txtGuardTel.Name = "txtGuardTel"
        Me.txtGuardTel.PreventEnterBeep = True
        Me.txtGuardTel.Size = New System.Drawing.Size(122, 21)
        Me.txtGuardTel.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "전화번호"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGuardName
        '
        Me.txtGuardName.Border.Class = "TextBoxBorder"
        Me.txtGuardName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGuardName.Location = New System.Drawing.Point(83, 24)
        Me.txtGuardName.Name = "txtGuardName"
        Me.txtGuardName.PreventEnterBeep = True
        Me.txtGuardName.Size = New System.Drawing.Size(122, 21)
        Me.txtGuardName.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 12)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "법정대리인"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpConsent4
        '
        Me.grpConsent4.Controls.Add(Me.opt민감정보제3자제공_동의않음)
        Me.grpConsent4.Controls.Add(Me.opt민감정보제3자제공_동의)
        Me.grpConsent4.Location = New System.Drawing.Point(11, 244)
        Me.grpConsent4.Name = "grpConsent4"
        Me.grpConsent4.Size = New System.Drawing.Size(220, 52)
        Me.grpConsent4.TabIndex = 7
        Me.grpConsent4.TabStop = False
        Me.grpConsent4.Text = "민감정보 제3자제공 동의"
        '
        'opt민감정보제3자제공_동의않음
        '
        Me.opt민감정보제3자제공_동의않음.AutoSize = True
        Me.opt민감정보제3자제공_동의않음.Location = New System.Drawing.Point(70, 24)
        Me.opt민감정보제3자제공_동의않음.Name = "opt민감정보제3자제공_동의않음"
        Me.opt민감정보제3자제공_동의않음.Size = New System.Drawing.Size(99, 16)
        Me.opt민감정보제3자제공_동의않음.TabIndex = 1
        Me.opt민감정보제3자제공_동의않음.Text = "동의하지 않음"
        Me.opt민감정보제3자제공_동의않음.UseVisualStyleBackColor = True
        '
        'opt민감정보제3자제공_동의
        '
        Me.opt민감정보제3자제공_동의.AutoSize = True
        Me.opt민감정보제3자제공_동의.Checked = True
        Me.opt민감정보제3자제공_동의.Location = New System.Drawing.Point(15, 24)
        Me.opt민감정보제3자제공_동의.Name = "opt민감정보제3자제공_동의"
        Me.opt민감정보제3자제공_동의.Size = New System.Drawing.Size(47, 16)
        Me.opt민감정보제3자제공_동의.TabIndex = 0
        Me.opt민감정보제3자제공_동의.TabStop = True
        Me.opt민감정보제3자제공_동의.Text = "동의"
        Me.opt민감정보제3자제공_동의.UseVisualStyleBackColor = True
        '
        'grpConsent3
        '
        Me.grpConsent3.Controls.Add(Me.opt개인정보제3자제공_동의않음)
        Me.grpConsent3.Controls.Add(Me.opt개인정보제3자제공_동의)
        Me.grpConsent3.Location = New System.Drawing.Point(9, 180)
        Me.grpConsent3.Name = "grpConsent3"
        Me.grpConsent3.Size = New System.Drawing.Size(220, 52)
        Me.grpConsent3.TabIndex = 6
        Me.grpConsent3.TabStop = False
        Me.grpConsent3.Text = "개인정보 제3자제공 동의"
        '
        'opt개인정보제3자제공_동의않음
        '
        Me.opt개인정보제3자제공_동의않음.AutoSize = True
        Me.opt개인정보제3자제공_동의않음.Location = New System.Drawing.Point(70, 24)
        Me.opt개인정보제3자제공_동의않음.Name = "opt개인정보제3자제공_동의않음"
        Me.opt개인정보제3자제공_동의않음.Size = New System.Drawing.Size(99, 16)
        Me.opt개인정보제3자제공_동의않음.TabIndex = 1
        Me.opt개인정보제3자제공_동의않음.Text = "동의하지 않음"
        Me.opt개인정보제3자제공_동의않음.UseVisualStyleBackColor = True
        '
        'opt개인정보제3자제공_동의
        '
        Me.opt개인정보제3자제공_동의.AutoSize = True
        Me.opt개인정보제3자제공_동의.Checked = True
        Me.opt개인정보제3자제공_동의.Location = New System.Drawing.Point(15, 24)
        Me.opt개인정보제3자제공_동의.Name = "opt개인정보제3자제공_동의"
        Me.opt개인정보제3자제공_동의.Size = New System.Drawing.Size(47, 16)
        Me.opt개인정보제3자제공_동의.TabIndex = 0
        Me.opt개인정보제3자제공_동의.TabStop = True
        Me.opt개인정보제3자제공_동의.Text = "동의"
        Me.opt개인정보제3자제공_동의.UseVisualStyleBackColor = True
        '
        'grpConsent2
        '
        Me.grpConsent2.Controls.Add(Me.opt민감정보_동의않음)
        Me.grpConsent2.Controls.Add(Me.opt민감정보_동의)
        Me.grpConsent2.Location = New System.Drawing.Point(11, 110)
        Me.grpConsent2.Name = "grpConsent2"
        Me.grpConsent2.Size = New System.Drawing.Size(220, 52)
        Me.grpConsent2.TabIndex = 5
        Me.grpConsent2.TabStop = False
        Me.grpConsent2.Text = "민감정보 동의"
        '
        'opt민감정보_동의않음
        '
        Me.opt민감정보_동의않음.AutoSize = True
        Me.opt민감정보_동의않음.Location = New System.Drawing.Point(70, 24)
        Me.opt민감정보_동의않음.Name = "opt민감정보_동의않음"
        Me.opt민감정보_동의않음.Size = New System.Drawing.Size(99, 16)
        Me.opt민감정보_동의않음.TabIndex = 1
        Me.opt민감정보_동의않음.Text = "동의하지 않음"
        Me.opt민감정보_동의않음.UseVisualStyleBackColor = True
        '
        'opt민감정보_동의
        '
        Me.opt민감정보_동의.AutoSize = True
        Me.opt민감정보_동의.Checked = True
        Me.opt민감정보_동의.Location = New System.Drawing.Point(15, 24)
        Me.opt민감정보_동의.Name = "opt민감정보_동의"
        Me.opt민감정보_동의.Size = New System.Drawing.Size(47, 16)
        Me.opt민감정보_동의.TabIndex = 0
        Me.opt민감정보_동의.TabStop = True
        Me.opt민감정보_동의.Text = "동의"
        Me.opt민감정보_동의.UseVisualStyleBackColor = True
        '
        'grpConsent1
        '
        Me.grpConsent1.Controls.Add(Me.opt개인정보_동의않음)
        Me.grpConsent1.Controls.Add(Me.opt개인정보_동의)
        Me.grpConsent1.Location = New System.Drawing.Point(9, 46)
        Me.grpConsent1.Name = "grpConsent1"
        Me.grpConsent1.Size = New System.Drawing.Size(220, 52)
        Me.grpConsent1.TabIndex = 4
        Me.grpConsent1.TabStop = False
        Me.grpConsent1.Text = "개인정보 동의"
        '
        'opt개인정보_동의않음
        '
        Me.opt개인정보_동의않음.AutoSize = True
        Me.opt개인정보_동의않음.Location = New System.Drawing.Point(70, 24)
        Me.opt개인정보_동의않음.Name = "opt개인정보_동의않음"
        Me.opt개인정보_동의않음.Size = New System.Drawing.Size(99, 16)
        Me.opt개인정보_동의않음.TabIndex = 1
        Me.opt개인정보_동의않음.Text = "동의하지 않음"
        Me.opt개인정보_동의않음.UseVisualStyleBackColor = True
        '
        'opt개인정보_동의
        '
        Me.opt개인정보_동의.AutoSize = True
        Me.opt개인정보_동의.Checked = True
        Me.opt개인정보_동의.Location = New System.Drawing.Point(15, 24)
        Me.opt개인정보_동의.Name = "opt개인정보_동의"
        Me.opt개인정보_동의.Size = New System.Drawing.Size(47, 16)
        Me.opt개인정보_동의.TabIndex = 0
        Me.opt개인정보_동의.TabStop = True
        Me.opt개인정보_동의.Text = "동의"
        Me.opt개인정보_동의.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnOk.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnOk.Location = New System.Drawing.Point(6, 5)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnOk.Size = New System.Drawing.Size(55, 22)
        Me.btnOk.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnOk.Symbol = ChrW(&HF00C)
        Me.btnOk.SymbolColor = System.Drawing.Color.Blue
        Me.btnOk.SymbolSize = 10.0!
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "동의"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnExit.Location = New System.Drawing.Point(197, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(53, 22)
        Me.btnExit.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Blue
        Me.btnExit.SymbolSize = 10.0!
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "종료"
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.sprForm)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(0, 0)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(723, 889)
        Me.pnlFill.TabIndex = 0
        '
        'sprForm
        '
        Me.sprForm.AccessibleDescription = "sprForm, Sheet1, Row 0, Column 0"
        Me.sprForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprForm.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprForm.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForm.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprForm.HorizontalScrollBar.Name = ""
        Me.sprForm.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprForm.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprForm.Location = New System.Drawing.Point(2, 2)
        Me.sprForm.Name = "sprForm"
        Me.sprForm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForm_Sheet1})
        Me.sprForm.Size = New System.Drawing.Size(719, 885)
        Me.sprForm.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprForm.TabIndex = 66
        '
        'sprForm_Sheet1
        '
        Me.sprForm_Sheet1.Reset()
        Me.sprForm_Sheet1.SheetName = "Sheet1"
        Me.sprForm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForm_Sheet1.ColumnCount = 18
        Me.sprForm_Sheet1.ColumnHeader.RowCount = 0
        Me.sprForm_Sheet1.RowCount = 49
        Me.sprForm_Sheet1.RowHeader.ColumnCount = 0
        Me.sprForm_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprForm_Sheet1.Cells.Get(1, 1).Border = ComplexBorder1
        Me.sprForm_Sheet1.Cells.Get(1, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("굴림", 14.0!)
        Me.sprForm_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(1, 1).Value = "자동차보험 첩약 진료를 위한 개인정보 수집·이용 및 제3자 제공 동의서"
        Me.sprForm_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(1, 2).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 3).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 4).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 5).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 6).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 8).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 9).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 13).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(1, 16).Border = ComplexBorder4
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(2, 1).CellType = TextCellType6
        Me.sprForm_Sheet1.Cells.Get(2, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprForm_Sheet1.Cells.Get(2, 1).Value = "   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "자동차보험 첩약 적정 청구 도모를 위하여 아래와 같이 개인정보를 수집·이용하고, 제3자에게 제공하고자 합니다. 아래의 내용을 자세" &
    "히 읽으신 후 동의 여부를 결정하여 주시기 바랍니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   "
        Me.sprForm_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Distributed
        Me.sprForm_Sheet1.Cells.Get(3, 1).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(3, 1).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 1).Value = "환자 성명"
        Me.sprForm_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 2).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 4).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(3, 4).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(3, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 4).Locked = True
        Me.sprForm_Sheet1.Cells.Get(3, 4).Tag = "환자성명"
        Me.sprForm_Sheet1.Cells.Get(3, 4).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(3, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 7).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(3, 7).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(3, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 7).Value = "생년월일"
        Me.sprForm_Sheet1.Cells.Get(3, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 8).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(3, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 9).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(3, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 10).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(3, 10).ColumnSpan = 7
        Me.sprForm_Sheet1.Cells.Get(3, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 10).Locked = True
        Me.sprForm_Sheet1.Cells.Get(3, 10).Tag = "생년월일"
        Me.sprForm_Sheet1.Cells.Get(3, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(3, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(3, 13).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(3, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 1).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(4, 1).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 1).Value = "전화번호"
        Me.sprForm_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 2).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(4, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(4, 4).ColumnSpan = 13
        Me.sprForm_Sheet1.Cells.Get(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(4, 4).Locked = True
        Me.sprForm_Sheet1.Cells.Get(4, 4).Tag = "전화번호"
        Me.sprForm_Sheet1.Cells.Get(4, 4).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(4, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(5, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(5, 1).Value = "가. 개인정보를 제공받는 기관"
        Me.sprForm_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(6, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(6, 1).Value = " - ‘첩약 등록 및 관리시스템’을 통해 환자의 첩약 관련 진료정보를 등록하는 의료기관"
        Me.sprForm_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(7, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(7, 1).Value = "나. 개인정보 수집·이용에 관한 동의"
        Me.sprForm_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(8, 2).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(8, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(8, 2).Value = "항목"
        Me.sprForm_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(8, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(8, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(8, 4).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(8, 5).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(8, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(8, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(8, 5).Value = "성명, 사고접수번호"
        Me.sprForm_Sheet1.Cells.Get(8, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(9, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(9, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(9, 2).Value = "수집·이용 목적"
        Me.sprForm_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(9, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(9, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(9, 5).Border = ComplexBorder9
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(9, 5).CellType = TextCellType7
        Me.sprForm_Sheet1.Cells.Get(9, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(9, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(9, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(9, 5).Value = "‘첩약 등록 및 관리시스템’을 통해 수집한 환자 진료 정보(처방일수)를 타 기관에 제공하여, 첩약 중복 청구 방지 및 적정 청구 도모"
        Me.sprForm_Sheet1.Cells.Get(9, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(10, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(10, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(10, 2).Value = "보유 및 이용기간"
        Me.sprForm_Sheet1.Cells.Get(10, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(10, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(10, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(10, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(10, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(10, 5).Font = New System.Drawing.Font("굴림", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.sprForm_Sheet1.Cells.Get(10, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(10, 5).Value = "5년"
        Me.sprForm_Sheet1.Cells.Get(10, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(11, 1).CellType = TextCellType8
        Me.sprForm_Sheet1.Cells.Get(11, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(11, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprForm_Sheet1.Cells.Get(11, 1).Value = "  ※ 귀하는 위의 개인정보 수집·이용에 대한 동의를 거부할 권리가 있으며, 동의를 거부할 경우 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     첩약 진료에 제한을 받을 수 있습니다."
        Me.sprForm_Sheet1.Cells.Get(11, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(12, 1).ColumnSpan = 8
        Me.sprForm_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(12, 1).Value = "위와 같이 개인정보를 수집·이용하는데 동의하십니까?"
        Me.sprForm_Sheet1.Cells.Get(12, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType1.Caption = "동의함"
        Me.sprForm_Sheet1.Cells.Get(12, 9).CellType = CheckBoxCellType1
        Me.sprForm_Sheet1.Cells.Get(12, 9).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(12, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(12, 9).Locked = True
        Me.sprForm_Sheet1.Cells.Get(12, 9).Tag = "개인정보동의"
        Me.sprForm_Sheet1.Cells.Get(12, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType2.Caption = "동의하지 않음"
        Me.sprForm_Sheet1.Cells.Get(12, 13).CellType = CheckBoxCellType2
        Me.sprForm_Sheet1.Cells.Get(12, 13).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(12, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(12, 13).Locked = True
        Me.sprForm_Sheet1.Cells.Get(12, 13).Tag = "개인정보동의않음"
        Me.sprForm_Sheet1.Cells.Get(12, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(13, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(13, 1).Value = "다. 민감정보 수집·이용에 관한 동의"
        Me.sprForm_Sheet1.Cells.Get(13, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(14, 2).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(14, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 2).Value = "항목"
        Me.sprForm_Sheet1.Cells.Get(14, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(14, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(14, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(14, 4).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(14, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 5).Border = ComplexBorder7
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(14, 5).CellType = TextCellType9
        Me.sprForm_Sheet1.Cells.Get(14, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(14, 5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(14, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(14, 5).Value = "환자 증상 등 첩약 관련 진료 정보(진료일자, 첩약의 총 투여일수, 환자 상병·변증, 주·부상병 여부, 투여할 첩약의 분류 및 구성 한약재 등)"
        Me.sprForm_Sheet1.Cells.Get(14, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(14, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(14, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(15, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(15, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 2).Value = "수집·이용 목적"
        Me.sprForm_Sheet1.Cells.Get(15, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(15, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(15, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(15, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(15, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 5).Border = ComplexBorder9
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(15, 5).CellType = TextCellType10
        Me.sprForm_Sheet1.Cells.Get(15, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(15, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(15, 5).Value = "‘첩약 등록 및 관리시스템’을 통해 수집한 환자 진료 정보(처방일수)를 타 기관에 제공하여, 첩약 중복 청구 방지 및 적정 청구 도모 "
        Me.sprForm_Sheet1.Cells.Get(15, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(15, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(15, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(16, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(16, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 2).Value = "보유 및 이용기간"
        Me.sprForm_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(16, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(16, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(16, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(16, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(16, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(16, 5).Font = New System.Drawing.Font("굴림", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.sprForm_Sheet1.Cells.Get(16, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 5).Value = "5년"
        Me.sprForm_Sheet1.Cells.Get(16, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(16, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(16, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(17, 1).CellType = TextCellType11
        Me.sprForm_Sheet1.Cells.Get(17, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(17, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(17, 1).Locked = True
        Me.sprForm_Sheet1.Cells.Get(17, 1).Value = "  ※ 귀하는 위의 민감정보 수집·이용에 대한 동의를 거부할 권리가 있으며, 동의를 거부할 경우 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     첩약 진료에 제한을 받을 수 있습니다."
        Me.sprForm_Sheet1.Cells.Get(17, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(18, 1).ColumnSpan = 8
        Me.sprForm_Sheet1.Cells.Get(18, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(18, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(18, 1).Value = "위와 같이 민감정보를 수집·이용하는데 동의하십니까?   "
        Me.sprForm_Sheet1.Cells.Get(18, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType3.Caption = "동의함"
        Me.sprForm_Sheet1.Cells.Get(18, 9).CellType = CheckBoxCellType3
        Me.sprForm_Sheet1.Cells.Get(18, 9).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(18, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(18, 9).Locked = True
        Me.sprForm_Sheet1.Cells.Get(18, 9).Tag = "민감정보동의"
        Me.sprForm_Sheet1.Cells.Get(18, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType4.Caption = "동의하지 않음"
        Me.sprForm_Sheet1.Cells.Get(18, 13).CellType = CheckBoxCellType4
        Me.sprForm_Sheet1.Cells.Get(18, 13).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(18, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(18, 13).Locked = True
        Me.sprForm_Sheet1.Cells.Get(18, 13).Tag = "민감정보동의않음"
        Me.sprForm_Sheet1.Cells.Get(18, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(19, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(19, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(19, 1).Value = "라. 고유식별정보 처리고지사항"
        Me.sprForm_Sheet1.Cells.Get(19, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(20, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(20, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(20, 1).Value = "  ※ 개인정보보호법 제15조 제1항 제3호에 따라 정보주체의 동의 없이 개인정보를 처리합니다."
        Me.sprForm_Sheet1.Cells.Get(20, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(21, 2).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(21, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 2).Value = "항목"
        Me.sprForm_Sheet1.Cells.Get(21, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(21, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(21, 3).ColumnSpan = 5
        Me.sprForm_Sheet1.Cells.Get(21, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 3).Value = "수집·이용 목적"
        Me.sprForm_Sheet1.Cells.Get(21, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(21, 4).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(21, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(21, 5).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(21, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(21, 6).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(21, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(21, 8).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(21, 8).ColumnSpan = 9
        Me.sprForm_Sheet1.Cells.Get(21, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(21, 8).Value = "처리근거"
        Me.sprForm_Sheet1.Cells.Get(21, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(22, 2).Font = New System.Drawing.Font("굴림", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.sprForm_Sheet1.Cells.Get(22, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 2).Value = "주민등록번호"
        Me.sprForm_Sheet1.Cells.Get(22, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(22, 3).ColumnSpan = 5
        Me.sprForm_Sheet1.Cells.Get(22, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 3).Value = "첩약 청구일수 확인을 통한 중복 청구 방지"
        Me.sprForm_Sheet1.Cells.Get(22, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(22, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(22, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 6).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(22, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 8).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(22, 8).ColumnSpan = 9
        Me.sprForm_Sheet1.Cells.Get(22, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(22, 8).Value = "국민건강보험법 시행령 제63조"
        Me.sprForm_Sheet1.Cells.Get(22, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(23, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(23, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(23, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(23, 1).Value = "마. 개인정보 제3자 제공에 관한 동의"
        Me.sprForm_Sheet1.Cells.Get(23, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(24, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(24, 2).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(24, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(24, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(24, 2).Value = "제공받는 기관"
        Me.sprForm_Sheet1.Cells.Get(24, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(24, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(24, 4).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(24, 5).Border = ComplexBorder7
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(24, 5).CellType = TextCellType12
        Me.sprForm_Sheet1.Cells.Get(24, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(24, 5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(24, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(24, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(24, 5).Value = "‘첩약 등록 및 관리시스템’을 통해 환자의 첩약 관련 진료정보(첩약 처방일수)를 확인하는 의료기관"
        Me.sprForm_Sheet1.Cells.Get(24, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(25, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(25, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(25, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(25, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(25, 2).Value = "제공 목적"
        Me.sprForm_Sheet1.Cells.Get(25, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(25, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(25, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(25, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(25, 5).CellType = TextCellType13
        Me.sprForm_Sheet1.Cells.Get(25, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(25, 5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(25, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(25, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(25, 5).Value = "첩약 청구일수 확인을 통한 중복 청구 방지"
        Me.sprForm_Sheet1.Cells.Get(25, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(26, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(26, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(26, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(26, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(26, 2).Value = "제공 항목"
        Me.sprForm_Sheet1.Cells.Get(26, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(26, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(26, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(26, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(26, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(26, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(26, 5).Value = "성명, 성별, 생년월일, 사고접수번호"
        Me.sprForm_Sheet1.Cells.Get(26, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(27, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(27, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(27, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(27, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(27, 2).Value = "보유 및 이용기간"
        Me.sprForm_Sheet1.Cells.Get(27, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(27, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(27, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(27, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(27, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(27, 5).Font = New System.Drawing.Font("굴림", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.sprForm_Sheet1.Cells.Get(27, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(27, 5).Value = "5년"
        Me.sprForm_Sheet1.Cells.Get(27, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(28, 1).CellType = TextCellType14
        Me.sprForm_Sheet1.Cells.Get(28, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(28, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(28, 1).Locked = True
        Me.sprForm_Sheet1.Cells.Get(28, 1).Value = "  ※ 귀하는 위의 개인정보 제3자 제공에 대한 동의를 거부할 권리가 있으며, 동의를 거부할 경우 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     첩약 진료에 제한을 받을 수 있습니다."
        Me.sprForm_Sheet1.Cells.Get(28, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(29, 1).ColumnSpan = 8
        Me.sprForm_Sheet1.Cells.Get(29, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(29, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(29, 1).Value = "위와 같이 개인정보를 제3자에게 제공하는데 동의하십니까?"
        Me.sprForm_Sheet1.Cells.Get(29, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType5.Caption = "동의함"
        Me.sprForm_Sheet1.Cells.Get(29, 9).CellType = CheckBoxCellType5
        Me.sprForm_Sheet1.Cells.Get(29, 9).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(29, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(29, 9).Locked = True
        Me.sprForm_Sheet1.Cells.Get(29, 9).Tag = "개인정보제3자제공동의"
        Me.sprForm_Sheet1.Cells.Get(29, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType6.Caption = "동의하지 않음"
        Me.sprForm_Sheet1.Cells.Get(29, 13).CellType = CheckBoxCellType6
        Me.sprForm_Sheet1.Cells.Get(29, 13).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(29, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(29, 13).Locked = True
        Me.sprForm_Sheet1.Cells.Get(29, 13).Tag = "개인정보제3자제공동의않음"
        Me.sprForm_Sheet1.Cells.Get(29, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(30, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(30, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(30, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(30, 1).Value = "바. 민감정보 제3자 제공에 관한 동의"
        Me.sprForm_Sheet1.Cells.Get(30, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(31, 2).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(31, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(31, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 2).Value = "제공받는 기관"
        Me.sprForm_Sheet1.Cells.Get(31, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(31, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(31, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(31, 4).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(31, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(31, 5).Border = ComplexBorder7
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(31, 5).CellType = TextCellType15
        Me.sprForm_Sheet1.Cells.Get(31, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(31, 5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(31, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(31, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(31, 5).Value = "‘첩약 등록 및 관리시스템’을 통해 환자의 첩약 관련 진료정보(첩약 처방일수)를 확인하는 의료기관"
        Me.sprForm_Sheet1.Cells.Get(31, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(32, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(32, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(32, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 2).Value = "제공 목적"
        Me.sprForm_Sheet1.Cells.Get(32, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(32, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(32, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(32, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(32, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(32, 5).Border = ComplexBorder9
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(32, 5).CellType = TextCellType16
        Me.sprForm_Sheet1.Cells.Get(32, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(32, 5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(32, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(32, 5).Locked = True
        Me.sprForm_Sheet1.Cells.Get(32, 5).Value = "첩약 청구일수 확인을 통한 중복 청구 방지"
        Me.sprForm_Sheet1.Cells.Get(32, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(33, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(33, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(33, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 2).Value = "제공 항목"
        Me.sprForm_Sheet1.Cells.Get(33, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(33, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(33, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(33, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(33, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(33, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(33, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(33, 5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(33, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(33, 5).Value = "첩약 진료일자, 투여일수, 첩약 진료정보 삭제여부"
        Me.sprForm_Sheet1.Cells.Get(33, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(34, 2).Border = ComplexBorder8
        Me.sprForm_Sheet1.Cells.Get(34, 2).ColumnSpan = 3
        Me.sprForm_Sheet1.Cells.Get(34, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 2).Value = "보유 및 이용기간"
        Me.sprForm_Sheet1.Cells.Get(34, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(34, 3).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(34, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(34, 4).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(34, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(34, 5).Border = ComplexBorder9
        Me.sprForm_Sheet1.Cells.Get(34, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(34, 5).Font = New System.Drawing.Font("굴림", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.sprForm_Sheet1.Cells.Get(34, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(34, 5).Value = "5년"
        Me.sprForm_Sheet1.Cells.Get(34, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(35, 1).CellType = TextCellType17
        Me.sprForm_Sheet1.Cells.Get(35, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(35, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(35, 1).Locked = True
        Me.sprForm_Sheet1.Cells.Get(35, 1).Value = "  ※ 귀하는 위의 민감정보 제3자 제공에 대한 동의를 거부할 권리가 있으며, 동의를 거부할 경우 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     첩약 진료에 제한을 받을 수 있습니다."
        Me.sprForm_Sheet1.Cells.Get(35, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(36, 1).ColumnSpan = 8
        Me.sprForm_Sheet1.Cells.Get(36, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(36, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(36, 1).Value = "위와 같이 민감정보를 제3자에게 제공하는데 동의하십니까? "
        Me.sprForm_Sheet1.Cells.Get(36, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType7.Caption = "동의함"
        Me.sprForm_Sheet1.Cells.Get(36, 9).CellType = CheckBoxCellType7
        Me.sprForm_Sheet1.Cells.Get(36, 9).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(36, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(36, 9).Locked = True
        Me.sprForm_Sheet1.Cells.Get(36, 9).Tag = "민감정보제3자제공동의"
        Me.sprForm_Sheet1.Cells.Get(36, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType8.Caption = "동의하지 않음"
        Me.sprForm_Sheet1.Cells.Get(36, 13).CellType = CheckBoxCellType8
        Me.sprForm_Sheet1.Cells.Get(36, 13).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(36, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(36, 13).Locked = True
        Me.sprForm_Sheet1.Cells.Get(36, 13).Tag = "민감정보제3자제공동의않음"
        Me.sprForm_Sheet1.Cells.Get(36, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(37, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(37, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(37, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(37, 1).Value = "사. 미성년자(만 14세 미만)의 개인정보 수집·이용·제3자 제공 등 동의여부"
        Me.sprForm_Sheet1.Cells.Get(37, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(38, 1).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(38, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(38, 1).Value = "  - 본인은 환자 (성명: "
        Me.sprForm_Sheet1.Cells.Get(38, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(38, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(38, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(38, 3).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(38, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(38, 3).Tag = "미성년자성명"
        Me.sprForm_Sheet1.Cells.Get(38, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(38, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(38, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(38, 5).ColumnSpan = 12
        Me.sprForm_Sheet1.Cells.Get(38, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(38, 5).Value = ")의 법정대리인으로서 개인정보의 수집·이용·제3자 제공에    관하여 동의하십니까?"
        Me.sprForm_Sheet1.Cells.Get(38, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType9.Caption = "동의함"
        Me.sprForm_Sheet1.Cells.Get(39, 9).CellType = CheckBoxCellType9
        Me.sprForm_Sheet1.Cells.Get(39, 9).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(39, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(39, 9).Locked = True
        Me.sprForm_Sheet1.Cells.Get(39, 9).Tag = "법정대리인동의"
        Me.sprForm_Sheet1.Cells.Get(39, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType10.Caption = "동의하지 않음"
        Me.sprForm_Sheet1.Cells.Get(39, 13).CellType = CheckBoxCellType10
        Me.sprForm_Sheet1.Cells.Get(39, 13).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(39, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(39, 13).Locked = True
        Me.sprForm_Sheet1.Cells.Get(39, 13).Tag = "법정대리인동의않음"
        Me.sprForm_Sheet1.Cells.Get(39, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(41, 2).Border = ComplexBorder6
        Me.sprForm_Sheet1.Cells.Get(41, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 2).Value = "법정 대리인"
        Me.sprForm_Sheet1.Cells.Get(41, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(41, 3).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(41, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 3).Value = "성명"
        Me.sprForm_Sheet1.Cells.Get(41, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 4).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(41, 4).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(41, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(41, 4).Locked = True
        Me.sprForm_Sheet1.Cells.Get(41, 4).Tag = "법정대리인성명"
        Me.sprForm_Sheet1.Cells.Get(41, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 5).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(41, 6).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(41, 6).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(41, 6).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.sprForm_Sheet1.Cells.Get(41, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(41, 6).Tag = "법정대리인사인"
        Me.sprForm_Sheet1.Cells.Get(41, 6).Value = "(서명 또는 인)"
        Me.sprForm_Sheet1.Cells.Get(41, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.sprForm_Sheet1.Cells.Get(41, 8).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(41, 8).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(41, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 8).Value = "전화번호"
        Me.sprForm_Sheet1.Cells.Get(41, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 9).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(41, 10).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(41, 10).ColumnSpan = 7
        Me.sprForm_Sheet1.Cells.Get(41, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(41, 10).Locked = True
        Me.sprForm_Sheet1.Cells.Get(41, 10).Tag = "법정대리인전화번호"
        Me.sprForm_Sheet1.Cells.Get(41, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(41, 13).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(41, 14).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(41, 15).Border = ComplexBorder4
        Me.sprForm_Sheet1.Cells.Get(41, 16).Border = ComplexBorder7
        Me.sprForm_Sheet1.Cells.Get(43, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(43, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(43, 1).Value = "  ※ 법정대리인은 법정대리인을 증명할 수 있는 서류(가족관계증명서, 주민등록등본) 확인 절차 필요"
        Me.sprForm_Sheet1.Cells.Get(43, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprForm_Sheet1.Cells.Get(44, 1).CellType = TextCellType18
        Me.sprForm_Sheet1.Cells.Get(44, 1).ColumnSpan = 16
        Me.sprForm_Sheet1.Cells.Get(44, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForm_Sheet1.Cells.Get(44, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(44, 1).Locked = True
        Me.sprForm_Sheet1.Cells.Get(44, 1).Value = "   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "상기 본인은 「개인정보 보호법」 등 관련 법규에 의거하여 개인정보(민감정보, 고유식별정보 포함) 수집·이용·제3자 제공 동의 여부" &
    "에 관하여 최종적으로 확인하였습니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   "
        Me.sprForm_Sheet1.Cells.Get(44, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 1).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(45, 6).Value = "           "
        Me.sprForm_Sheet1.Cells.Get(45, 10).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(45, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprForm_Sheet1.Cells.Get(45, 10).Locked = True
        Me.sprForm_Sheet1.Cells.Get(45, 10).Tag = "동의년도"
        Me.sprForm_Sheet1.Cells.Get(45, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.Cells.Get(45, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 12).Value = "년"
        Me.sprForm_Sheet1.Cells.Get(45, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprForm_Sheet1.Cells.Get(45, 13).Locked = True
        Me.sprForm_Sheet1.Cells.Get(45, 13).Tag = "동의월"
        Me.sprForm_Sheet1.Cells.Get(45, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 14).Value = "월"
        Me.sprForm_Sheet1.Cells.Get(45, 14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprForm_Sheet1.Cells.Get(45, 15).Locked = True
        Me.sprForm_Sheet1.Cells.Get(45, 15).Tag = "동의일"
        Me.sprForm_Sheet1.Cells.Get(45, 15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(45, 16).Value = "일"
        Me.sprForm_Sheet1.Cells.Get(45, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(46, 1).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(46, 6).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(46, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprForm_Sheet1.Cells.Get(46, 6).Value = "환자와의 관계 : "
        Me.sprForm_Sheet1.Cells.Get(46, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(46, 8).ColumnSpan = 9
        Me.sprForm_Sheet1.Cells.Get(46, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(46, 8).Locked = True
        Me.sprForm_Sheet1.Cells.Get(46, 8).Tag = "관계"
        Me.sprForm_Sheet1.Cells.Get(46, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(46, 9).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(47, 1).Value = "   "
        Me.sprForm_Sheet1.Cells.Get(47, 6).ColumnSpan = 2
        Me.sprForm_Sheet1.Cells.Get(47, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprForm_Sheet1.Cells.Get(47, 6).Value = "성     명 : "
        Me.sprForm_Sheet1.Cells.Get(47, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(47, 8).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(47, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(47, 8).Locked = True
        Me.sprForm_Sheet1.Cells.Get(47, 8).Tag = "성명"
        Me.sprForm_Sheet1.Cells.Get(47, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(47, 12).ColumnSpan = 4
        Me.sprForm_Sheet1.Cells.Get(47, 12).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.sprForm_Sheet1.Cells.Get(47, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(47, 12).Tag = "사인"
        Me.sprForm_Sheet1.Cells.Get(47, 12).Value = "(서명 또는 인)"
        Me.sprForm_Sheet1.Cells.Get(47, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(47, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(47, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(47, 14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(47, 14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(47, 15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(47, 15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(47, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprForm_Sheet1.Cells.Get(47, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprForm_Sheet1.Cells.Get(48, 17).Value = "  "
        Me.sprForm_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.Columns.Get(0).Width = 17.0!
        Me.sprForm_Sheet1.Columns.Get(1).Width = 19.0!
        Me.sprForm_Sheet1.Columns.Get(2).Width = 107.0!
        Me.sprForm_Sheet1.Columns.Get(3).Width = 37.0!
        Me.sprForm_Sheet1.Columns.Get(4).Width = 21.0!
        Me.sprForm_Sheet1.Columns.Get(5).Width = 96.0!
        Me.sprForm_Sheet1.Columns.Get(8).Width = 28.0!
        Me.sprForm_Sheet1.Columns.Get(9).Width = 36.0!
        Me.sprForm_Sheet1.Columns.Get(10).Width = 30.0!
        Me.sprForm_Sheet1.Columns.Get(11).Width = 30.0!
        Me.sprForm_Sheet1.Columns.Get(12).Width = 30.0!
        Me.sprForm_Sheet1.Columns.Get(13).Width = 30.0!
        Me.sprForm_Sheet1.Columns.Get(14).Width = 30.0!
        Me.sprForm_Sheet1.Columns.Get(15).Width = 30.0!
        Me.sprForm_Sheet1.Columns.Get(16).Width = 28.0!
        Me.sprForm_Sheet1.Columns.Get(17).Width = 16.0!
        Me.sprForm_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.DefaultStyle.Locked = False
        Me.sprForm_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprForm_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprForm_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprForm_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.White)
        Me.sprForm_Sheet1.Protect = True
        Me.sprForm_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForm_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.Rows.Get(1).Height = 56.0!
        Me.sprForm_Sheet1.Rows.Get(2).Height = 79.0!
        Me.sprForm_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprForm_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprForm_Sheet1.Rows.Get(6).Height = 26.0!
        Me.sprForm_Sheet1.Rows.Get(9).Height = 36.0!
        Me.sprForm_Sheet1.Rows.Get(11).Height = 41.0!
        Me.sprForm_Sheet1.Rows.Get(14).Height = 41.0!
        Me.sprForm_Sheet1.Rows.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Distributed
        Me.sprForm_Sheet1.Rows.Get(15).Height = 36.0!
        Me.sprForm_Sheet1.Rows.Get(17).Height = 44.0!
        Me.sprForm_Sheet1.Rows.Get(24).Height = 42.0!
        Me.sprForm_Sheet1.Rows.Get(25).Height = 29.0!
        Me.sprForm_Sheet1.Rows.Get(28).Height = 39.0!
        Me.sprForm_Sheet1.Rows.Get(31).Height = 42.0!
        Me.sprForm_Sheet1.Rows.Get(32).Height = 22.0!
        Me.sprForm_Sheet1.Rows.Get(33).Height = 22.0!
        Me.sprForm_Sheet1.Rows.Get(35).Height = 38.0!
        Me.sprForm_Sheet1.Rows.Get(41).Height = 67.0!
        Me.sprForm_Sheet1.Rows.Get(44).Height = 51.0!
        Me.sprForm_Sheet1.Rows.Get(45).Height = 30.0!
        Me.sprForm_Sheet1.Rows.Get(46).Height = 40.0!
        Me.sprForm_Sheet1.Rows.Get(47).Height = 71.0!
        Me.sprForm_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprForm_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForm_Sheet1.SheetCornerStyle.Locked = False
        Me.sprForm_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprForm_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprForm_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprForm_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.White)
        Me.sprForm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chkCheckAll
        '
        Me.chkCheckAll.Location = New System.Drawing.Point(14, 430)
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.chkCheckAll.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.chkCheckAll.Properties.Appearance.Options.UseForeColor = True
        Me.chkCheckAll.Properties.Caption = "전체동의"
        Me.chkCheckAll.Size = New System.Drawing.Size(107, 20)
        Me.chkCheckAll.TabIndex = 474
        '
        'frmHerbsCarConsent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 889)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlRight)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHerbsCarConsent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "자동차보험 첩약 진료를 위한 동의서"
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        Me.grpConsent5.ResumeLayout(False)
        Me.grpConsent5.PerformLayout()
        Me.grpSign.ResumeLayout(False)
        CType(Me.imgSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUnder14.ResumeLayout(False)
        Me.grpUnder14.PerformLayout()
        Me.grpConsent4.ResumeLayout(False)
        Me.grpConsent4.PerformLayout()
        Me.grpConsent3.ResumeLayout(False)
        Me.grpConsent3.PerformLayout()
        Me.grpConsent2.ResumeLayout(False)
        Me.grpConsent2.PerformLayout()
        Me.grpConsent1.ResumeLayout(False)
        Me.grpConsent1.PerformLayout()
        CType(Me.pnlFill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFill.ResumeLayout(False)
        CType(Me.sprForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
