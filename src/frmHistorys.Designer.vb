Partial Class frmHistorys
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbWeibgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtMyung = New cspControls.LabeldTextBox()
        Me.cmbHistory = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbHCode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbHisYmd = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkHanbang = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ctmsRepeat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Repeat1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repeat2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repeat3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repeat4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repeat5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repeat6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsColor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.주요증상지정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.현진료실색지정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.색지정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.의약품정보조회 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsMulti = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.전체추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.묶음추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.약수가추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.상병추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.참고사항추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.증상추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.btnStrip6 = New DevComponents.DotNetBar.ButtonX()
        Me.btnStrip5 = New DevComponents.DotNetBar.ButtonX()
        Me.btnStrip4 = New DevComponents.DotNetBar.ButtonX()
        Me.btnStrip3 = New DevComponents.DotNetBar.ButtonX()
        Me.btnStrip2 = New DevComponents.DotNetBar.ButtonX()
        Me.btnStrip1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnStrip0 = New DevComponents.DotNetBar.ButtonX()
        Me.sprHistory = New FarPoint.Win.Spread.FpSpread()
        Me.sprHistory_ALL = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.ctmsRepeat.SuspendLayout()
        Me.ctmsColor.SuspendLayout()
        Me.ctmsMulti.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHistory_ALL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.cmbWeibgu)
        Me.PanelEx1.Controls.Add(Me.txtMyung)
        Me.PanelEx1.Controls.Add(Me.cmbHistory)
        Me.PanelEx1.Controls.Add(Me.cmbHCode)
        Me.PanelEx1.Controls.Add(Me.cmbJinchal)
        Me.PanelEx1.Controls.Add(Me.cmbHisYmd)
        Me.PanelEx1.Controls.Add(Me.chkHanbang)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(368, 49)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 9
        '
        'cmbWeibgu
        '
        Me.cmbWeibgu.DisplayMember = "Text"
        Me.cmbWeibgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbWeibgu.DropDownWidth = 200
        Me.cmbWeibgu.FormattingEnabled = True
        Me.cmbWeibgu.ItemHeight = 15
        Me.cmbWeibgu.Location = New System.Drawing.Point(2, 25)
        Me.cmbWeibgu.Name = "cmbWeibgu"
        Me.cmbWeibgu.Size = New System.Drawing.Size(70, 21)
        Me.cmbWeibgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbWeibgu.TabIndex = 14
        '
        'txtMyung
        '
        Me.txtMyung.LabelBackColor = System.Drawing.Color.Transparent
        Me.txtMyung.LabelFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtMyung.LabelForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMyung.LabelText = "검색 : "
        Me.txtMyung.LabelWidth = 40
        Me.txtMyung.Location = New System.Drawing.Point(84, 25)
        Me.txtMyung.MaximumSize = New System.Drawing.Size(999, 21)
        Me.txtMyung.MinimumSize = New System.Drawing.Size(20, 21)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.ReadOnly = False
        Me.txtMyung.Size = New System.Drawing.Size(232, 21)
        Me.txtMyung.TabIndex = 13
        Me.txtMyung.TextBackColor = System.Drawing.SystemColors.Window
        Me.txtMyung.TextFont = New System.Drawing.Font("굴림", 9.0!)
        Me.txtMyung.TextForeColor = System.Drawing.SystemColors.WindowText
        '
        'cmbHistory
        '
        Me.cmbHistory.DisplayMember = "Text"
        Me.cmbHistory.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbHistory.FormattingEnabled = True
        Me.cmbHistory.ItemHeight = 15
        Me.cmbHistory.Location = New System.Drawing.Point(254, 2)
        Me.cmbHistory.Name = "cmbHistory"
        Me.cmbHistory.Size = New System.Drawing.Size(62, 21)
        Me.cmbHistory.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbHistory.TabIndex = 11
        '
        'cmbHCode
        '
        Me.cmbHCode.DisplayMember = "Text"
        Me.cmbHCode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbHCode.DropDownWidth = 200
        Me.cmbHCode.FormattingEnabled = True
        Me.cmbHCode.ItemHeight = 15
        Me.cmbHCode.Location = New System.Drawing.Point(182, 2)
        Me.cmbHCode.Name = "cmbHCode"
        Me.cmbHCode.Size = New System.Drawing.Size(71, 21)
        Me.cmbHCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbHCode.TabIndex = 10
        '
        'cmbJinchal
        '
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.DropDownWidth = 200
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 15
        Me.cmbJinchal.Location = New System.Drawing.Point(111, 2)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(70, 21)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbJinchal.TabIndex = 10
        '
        'cmbHisYmd
        '
        Me.cmbHisYmd.DisplayMember = "Text"
        Me.cmbHisYmd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbHisYmd.FormattingEnabled = True
        Me.cmbHisYmd.ItemHeight = 15
        Me.cmbHisYmd.Location = New System.Drawing.Point(2, 2)
        Me.cmbHisYmd.Name = "cmbHisYmd"
        Me.cmbHisYmd.Size = New System.Drawing.Size(108, 21)
        Me.cmbHisYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbHisYmd.TabIndex = 10
        '
        'chkHanbang
        '
        Me.chkHanbang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkHanbang.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkHanbang.Location = New System.Drawing.Point(311, 3)
        Me.chkHanbang.Name = "chkHanbang"
        Me.chkHanbang.Size = New System.Drawing.Size(47, 27)
        Me.chkHanbang.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkHanbang.TabIndex = 4
        Me.chkHanbang.Text = "한방"
        Me.chkHanbang.TextColor = System.Drawing.Color.Red
        '
        'ctmsRepeat
        '
        Me.ctmsRepeat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Repeat1, Me.Repeat2, Me.Repeat3, Me.Repeat4, Me.Repeat5, Me.Repeat6})
        Me.ctmsRepeat.Name = "ctmsRepeat"
        Me.ctmsRepeat.Size = New System.Drawing.Size(118, 136)
        '
        'Repeat1
        '
        Me.Repeat1.Name = "Repeat1"
        Me.Repeat1.Size = New System.Drawing.Size(117, 22)
        Me.Repeat1.Text = "Repeat1"
        '
        'Repeat2
        '
        Me.Repeat2.Name = "Repeat2"
        Me.Repeat2.Size = New System.Drawing.Size(117, 22)
        Me.Repeat2.Text = "Repeat2"
        '
        'Repeat3
        '
        Me.Repeat3.Name = "Repeat3"
        Me.Repeat3.Size = New System.Drawing.Size(117, 22)
        Me.Repeat3.Text = "Repeat3"
        '
        'Repeat4
        '
        Me.Repeat4.Name = "Repeat4"
        Me.Repeat4.Size = New System.Drawing.Size(117, 22)
        Me.Repeat4.Text = "Repeat4"
        '
        'Repeat5
        '
        Me.Repeat5.Name = "Repeat5"
        Me.Repeat5.Size = New System.Drawing.Size(117, 22)
        Me.Repeat5.Text = "Repeat5"
        '
        'Repeat6
        '
        Me.Repeat6.Name = "Repeat6"
        Me.Repeat6.Size = New System.Drawing.Size(117, 22)
        Me.Repeat6.Text = "Repeat6"
        '
        'ctmsColor
        '
        Me.ctmsColor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.주요증상지정, Me.현진료실색지정, Me.색지정, Me.의약품정보조회})
        Me.ctmsColor.Name = "ctmsColor"
        Me.ctmsColor.Size = New System.Drawing.Size(167, 92)
        '
        '주요증상지정
        '
        Me.주요증상지정.Name = "주요증상지정"
        Me.주요증상지정.Size = New System.Drawing.Size(166, 22)
        Me.주요증상지정.Text = "주요증상지정"
        '
        '현진료실색지정
        '
        Me.현진료실색지정.Name = "현진료실색지정"
        Me.현진료실색지정.Size = New System.Drawing.Size(166, 22)
        Me.현진료실색지정.Text = "현 진료실 색지정"
        '
        '색지정
        '
        Me.색지정.Name = "색지정"
        Me.색지정.Size = New System.Drawing.Size(166, 22)
        Me.색지정.Text = "색지정"
        '
        '의약품정보조회
        '
        Me.의약품정보조회.Name = "의약품정보조회"
        Me.의약품정보조회.Size = New System.Drawing.Size(166, 22)
        Me.의약품정보조회.Text = "의약품정보조회"
        '
        'ctmsMulti
        '
        Me.ctmsMulti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.전체추가, Me.묶음추가, Me.약수가추가, Me.상병추가, Me.참고사항추가, Me.증상추가})
        Me.ctmsMulti.Name = "ctmsMulti"
        Me.ctmsMulti.Size = New System.Drawing.Size(147, 136)
        '
        '전체추가
        '
        Me.전체추가.Name = "전체추가"
        Me.전체추가.Size = New System.Drawing.Size(146, 22)
        Me.전체추가.Text = "전체추가"
        '
        '묶음추가
        '
        Me.묶음추가.Name = "묶음추가"
        Me.묶음추가.Size = New System.Drawing.Size(146, 22)
        Me.묶음추가.Text = "묶음추가"
        '
        '약수가추가
        '
        Me.약수가추가.Name = "약수가추가"
        Me.약수가추가.Size = New System.Drawing.Size(146, 22)
        Me.약수가추가.Text = "약수가추가"
        '
        '상병추가
        '
        Me.상병추가.Name = "상병추가"
        Me.상병추가.Size = New System.Drawing.Size(146, 22)
        Me.상병추가.Text = "상병추가"
        '
        '참고사항추가
        '
        Me.참고사항추가.Name = "참고사항추가"
        Me.참고사항추가.Size = New System.Drawing.Size(146, 22)
        Me.참고사항추가.Text = "참고사항추가"
        '
        '증상추가
        '
        Me.증상추가.Name = "증상추가"
        Me.증상추가.Size = New System.Drawing.Size(146, 22)
        Me.증상추가.Text = "증상추가"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx2.Controls.Add(Me.btnStrip6)
        Me.PanelEx2.Controls.Add(Me.btnStrip5)
        Me.PanelEx2.Controls.Add(Me.btnStrip4)
        Me.PanelEx2.Controls.Add(Me.btnStrip3)
        Me.PanelEx2.Controls.Add(Me.btnStrip2)
        Me.PanelEx2.Controls.Add(Me.btnStrip1)
        Me.PanelEx2.Controls.Add(Me.btnStrip0)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx2.Location = New System.Drawing.Point(0, 516)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(368, 18)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 19
        Me.PanelEx2.TabStop = True
        '
        'btnStrip6
        '
        Me.btnStrip6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip6.AutoCheckOnClick = True
        Me.btnStrip6.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip6.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip6.Location = New System.Drawing.Point(252, 0)
        Me.btnStrip6.Name = "btnStrip6"
        Me.btnStrip6.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip6.TabIndex = 7
        Me.btnStrip6.TabStop = False
        Me.btnStrip6.Tag = "6"
        Me.btnStrip6.Text = "차트"
        '
        'btnStrip5
        '
        Me.btnStrip5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip5.AutoCheckOnClick = True
        Me.btnStrip5.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip5.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip5.Location = New System.Drawing.Point(210, 0)
        Me.btnStrip5.Name = "btnStrip5"
        Me.btnStrip5.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip5.TabIndex = 6
        Me.btnStrip5.TabStop = False
        Me.btnStrip5.Tag = "5"
        Me.btnStrip5.Text = "캡쳐"
        '
        'btnStrip4
        '
        Me.btnStrip4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip4.AutoCheckOnClick = True
        Me.btnStrip4.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip4.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip4.Location = New System.Drawing.Point(168, 0)
        Me.btnStrip4.Name = "btnStrip4"
        Me.btnStrip4.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip4.TabIndex = 5
        Me.btnStrip4.TabStop = False
        Me.btnStrip4.Tag = "4"
        Me.btnStrip4.Text = "증상"
        '
        'btnStrip3
        '
        Me.btnStrip3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip3.AutoCheckOnClick = True
        Me.btnStrip3.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip3.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip3.Location = New System.Drawing.Point(126, 0)
        Me.btnStrip3.Name = "btnStrip3"
        Me.btnStrip3.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip3.TabIndex = 4
        Me.btnStrip3.TabStop = False
        Me.btnStrip3.Tag = "3"
        Me.btnStrip3.Text = "참고"
        '
        'btnStrip2
        '
        Me.btnStrip2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip2.AutoCheckOnClick = True
        Me.btnStrip2.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip2.Location = New System.Drawing.Point(84, 0)
        Me.btnStrip2.Name = "btnStrip2"
        Me.btnStrip2.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip2.TabIndex = 3
        Me.btnStrip2.TabStop = False
        Me.btnStrip2.Tag = "2"
        Me.btnStrip2.Text = "상병"
        '
        'btnStrip1
        '
        Me.btnStrip1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip1.AutoCheckOnClick = True
        Me.btnStrip1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip1.Location = New System.Drawing.Point(42, 0)
        Me.btnStrip1.Name = "btnStrip1"
        Me.btnStrip1.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip1.TabIndex = 2
        Me.btnStrip1.TabStop = False
        Me.btnStrip1.Tag = "1"
        Me.btnStrip1.Text = "약수가"
        '
        'btnStrip0
        '
        Me.btnStrip0.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStrip0.AutoCheckOnClick = True
        Me.btnStrip0.Checked = True
        Me.btnStrip0.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010
        Me.btnStrip0.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStrip0.Location = New System.Drawing.Point(0, 0)
        Me.btnStrip0.Name = "btnStrip0"
        Me.btnStrip0.Size = New System.Drawing.Size(42, 18)
        Me.btnStrip0.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnStrip0.TabIndex = 1
        Me.btnStrip0.TabStop = False
        Me.btnStrip0.Tag = "0"
        Me.btnStrip0.Text = "ALL"
        '
        'sprHistory
        '
        Me.sprHistory.AccessibleDescription = "sprHistory, ALL, Row 0, Column 0"
        Me.sprHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHistory.Location = New System.Drawing.Point(0, 49)
        Me.sprHistory.Name = "sprHistory"
        Me.sprHistory.PaintActiveCellInSelection = True
        Me.sprHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHistory_ALL})
        Me.sprHistory.Size = New System.Drawing.Size(368, 467)
        Me.sprHistory.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprHistory.TabIndex = 23
        Me.sprHistory.TabStripRatio = 0.920969441517387R
        Me.sprHistory.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.FloatingFocusOnly
        '
        'sprHistory_ALL
        '
        Me.sprHistory_ALL.Reset()
        Me.sprHistory_ALL.SheetName = "ALL"
        Me.sprHistory_ALL.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHistory_ALL.ColumnCount = 25
        Me.sprHistory_ALL.RowCount = 1
        Me.sprHistory_ALL.RowHeader.ColumnCount = 0
        Me.sprHistory_ALL.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHistory_ALL.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 3).Value = "일투"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 4).Value = "D"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 5).Value = "총투"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 6).Value = "용법"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 7).Value = "구분"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 8).Value = "병실정보"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 9).Value = "G"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 10).Value = "예"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 11).Value = "D"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 12).Value = "Chart"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 13).Value = "가감"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 14).Value = "가감코드"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 15).Value = "침"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 16).Value = "혈1"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 17).Value = "혈2"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 18).Value = "혈3"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 19).Value = "일자"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 20).Value = "jySeq"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 21).Value = "mcSeq"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 22).Value = "참고사항"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 23).Value = "보훈구분"
        Me.sprHistory_ALL.ColumnHeader.Cells.Get(0, 24).Value = "가루약"
        Me.sprHistory_ALL.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.sprHistory_ALL.Columns.Get(0).CellType = TextCellType1
        Me.sprHistory_ALL.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(0).Label = " "
        Me.sprHistory_ALL.Columns.Get(0).Tag = " "
        Me.sprHistory_ALL.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(0).Width = 17.0!
        Me.sprHistory_ALL.Columns.Get(1).CellType = TextCellType2
        Me.sprHistory_ALL.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(1).Label = "코드"
        Me.sprHistory_ALL.Columns.Get(1).Locked = True
        Me.sprHistory_ALL.Columns.Get(1).Tag = "코드"
        Me.sprHistory_ALL.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(2).CellType = TextCellType3
        Me.sprHistory_ALL.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(2).Label = "명칭"
        Me.sprHistory_ALL.Columns.Get(2).Locked = True
        Me.sprHistory_ALL.Columns.Get(2).Tag = "명칭"
        Me.sprHistory_ALL.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(2).Width = 162.0!
        Me.sprHistory_ALL.Columns.Get(3).CellType = TextCellType4
        Me.sprHistory_ALL.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_ALL.Columns.Get(3).Label = "일투"
        Me.sprHistory_ALL.Columns.Get(3).Locked = True
        Me.sprHistory_ALL.Columns.Get(3).Tag = "일투"
        Me.sprHistory_ALL.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(3).Width = 55.0!
        Me.sprHistory_ALL.Columns.Get(4).CellType = TextCellType5
        Me.sprHistory_ALL.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_ALL.Columns.Get(4).Label = "D"
        Me.sprHistory_ALL.Columns.Get(4).Locked = True
        Me.sprHistory_ALL.Columns.Get(4).Tag = "D"
        Me.sprHistory_ALL.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(4).Width = 20.0!
        Me.sprHistory_ALL.Columns.Get(5).CellType = TextCellType6
        Me.sprHistory_ALL.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_ALL.Columns.Get(5).Label = "총투"
        Me.sprHistory_ALL.Columns.Get(5).Locked = True
        Me.sprHistory_ALL.Columns.Get(5).Tag = "총투"
        Me.sprHistory_ALL.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(5).Width = 20.0!
        Me.sprHistory_ALL.Columns.Get(6).CellType = TextCellType7
        Me.sprHistory_ALL.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(6).Label = "용법"
        Me.sprHistory_ALL.Columns.Get(6).Locked = True
        Me.sprHistory_ALL.Columns.Get(6).Tag = "용법"
        Me.sprHistory_ALL.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(6).Width = 32.0!
        Me.sprHistory_ALL.Columns.Get(7).CellType = TextCellType8
        Me.sprHistory_ALL.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(7).Label = "구분"
        Me.sprHistory_ALL.Columns.Get(7).Tag = "구분"
        Me.sprHistory_ALL.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(7).Width = 32.0!
        Me.sprHistory_ALL.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(8).Label = "병실정보"
        Me.sprHistory_ALL.Columns.Get(8).Tag = "병실정보"
        Me.sprHistory_ALL.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(9).CellType = TextCellType9
        Me.sprHistory_ALL.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(9).Label = "G"
        Me.sprHistory_ALL.Columns.Get(9).Tag = "G"
        Me.sprHistory_ALL.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(9).Width = 18.0!
        Me.sprHistory_ALL.Columns.Get(10).CellType = TextCellType10
        Me.sprHistory_ALL.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(10).Label = "예"
        Me.sprHistory_ALL.Columns.Get(10).Tag = "예"
        Me.sprHistory_ALL.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(10).Width = 20.0!
        Me.sprHistory_ALL.Columns.Get(11).CellType = TextCellType11
        Me.sprHistory_ALL.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(11).Label = "D"
        Me.sprHistory_ALL.Columns.Get(11).Locked = True
        Me.sprHistory_ALL.Columns.Get(11).Tag = "D."
        Me.sprHistory_ALL.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(11).Width = 25.0!
        Me.sprHistory_ALL.Columns.Get(12).CellType = TextCellType12
        Me.sprHistory_ALL.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(12).Label = "Chart"
        Me.sprHistory_ALL.Columns.Get(12).Locked = True
        Me.sprHistory_ALL.Columns.Get(12).Tag = "Chart"
        Me.sprHistory_ALL.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(13).CellType = TextCellType13
        Me.sprHistory_ALL.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(13).Label = "가감"
        Me.sprHistory_ALL.Columns.Get(13).Locked = True
        Me.sprHistory_ALL.Columns.Get(13).Tag = "가감"
        Me.sprHistory_ALL.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(13).Width = 35.0!
        Me.sprHistory_ALL.Columns.Get(14).CellType = TextCellType14
        Me.sprHistory_ALL.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(14).Label = "가감코드"
        Me.sprHistory_ALL.Columns.Get(14).Locked = True
        Me.sprHistory_ALL.Columns.Get(14).Tag = "가감코드"
        Me.sprHistory_ALL.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(15).CellType = TextCellType15
        Me.sprHistory_ALL.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(15).Label = "침"
        Me.sprHistory_ALL.Columns.Get(15).Locked = True
        Me.sprHistory_ALL.Columns.Get(15).Tag = "침"
        Me.sprHistory_ALL.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(15).Width = 25.0!
        Me.sprHistory_ALL.Columns.Get(16).CellType = TextCellType16
        Me.sprHistory_ALL.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(16).Label = "혈1"
        Me.sprHistory_ALL.Columns.Get(16).Locked = True
        Me.sprHistory_ALL.Columns.Get(16).Tag = "혈1"
        Me.sprHistory_ALL.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(16).Width = 50.0!
        Me.sprHistory_ALL.Columns.Get(17).CellType = TextCellType17
        Me.sprHistory_ALL.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(17).Label = "혈2"
        Me.sprHistory_ALL.Columns.Get(17).Locked = True
        Me.sprHistory_ALL.Columns.Get(17).Tag = "혈2"
        Me.sprHistory_ALL.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(17).Width = 50.0!
        Me.sprHistory_ALL.Columns.Get(18).CellType = TextCellType18
        Me.sprHistory_ALL.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(18).Label = "혈3"
        Me.sprHistory_ALL.Columns.Get(18).Locked = True
        Me.sprHistory_ALL.Columns.Get(18).Tag = "혈3"
        Me.sprHistory_ALL.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(18).Width = 50.0!
        Me.sprHistory_ALL.Columns.Get(19).CellType = TextCellType19
        Me.sprHistory_ALL.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(19).Label = "일자"
        Me.sprHistory_ALL.Columns.Get(19).Locked = True
        Me.sprHistory_ALL.Columns.Get(19).Tag = "일자"
        Me.sprHistory_ALL.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(19).Width = 65.0!
        Me.sprHistory_ALL.Columns.Get(20).CellType = TextCellType20
        Me.sprHistory_ALL.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(20).Label = "jySeq"
        Me.sprHistory_ALL.Columns.Get(20).Locked = True
        Me.sprHistory_ALL.Columns.Get(20).Tag = "jySeq"
        Me.sprHistory_ALL.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(20).Width = 50.0!
        Me.sprHistory_ALL.Columns.Get(21).CellType = TextCellType21
        Me.sprHistory_ALL.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(21).Label = "mcSeq"
        Me.sprHistory_ALL.Columns.Get(21).Locked = True
        Me.sprHistory_ALL.Columns.Get(21).Tag = "mcSeq"
        Me.sprHistory_ALL.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(21).Width = 50.0!
        Me.sprHistory_ALL.Columns.Get(22).CellType = TextCellType22
        Me.sprHistory_ALL.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(22).Label = "참고사항"
        Me.sprHistory_ALL.Columns.Get(22).Locked = True
        Me.sprHistory_ALL.Columns.Get(22).Tag = "참고사항"
        Me.sprHistory_ALL.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(22).Width = 200.0!
        Me.sprHistory_ALL.Columns.Get(23).CellType = TextCellType23
        Me.sprHistory_ALL.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_ALL.Columns.Get(23).Label = "보훈구분"
        Me.sprHistory_ALL.Columns.Get(23).Locked = True
        Me.sprHistory_ALL.Columns.Get(23).Tag = "보훈구분"
        Me.sprHistory_ALL.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(24).Label = "가루약"
        Me.sprHistory_ALL.Columns.Get(24).Locked = True
        Me.sprHistory_ALL.Columns.Get(24).Tag = "가루약"
        Me.sprHistory_ALL.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_ALL.Columns.Get(24).Width = 42.0!
        Me.sprHistory_ALL.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.DefaultStyle.Locked = False
        Me.sprHistory_ALL.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHistory_ALL.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.FilterBar.DefaultStyle.Locked = False
        Me.sprHistory_ALL.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHistory_ALL.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.FilterBarHeaderStyle.Locked = False
        Me.sprHistory_ALL.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHistory_ALL.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprHistory_ALL.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprHistory_ALL.Protect = True
        Me.sprHistory_ALL.RowHeader.Columns.Default.Resizable = False
        Me.sprHistory_ALL.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.RowHeader.DefaultStyle.Locked = False
        Me.sprHistory_ALL.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHistory_ALL.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprHistory_ALL.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_ALL.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_ALL.SheetCornerStyle.Locked = False
        Me.sprHistory_ALL.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHistory_ALL.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_ALL.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_ALL.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.SkyBlue)
        Me.sprHistory_ALL.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmHistorys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Controls.Add(Me.sprHistory)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Name = "frmHistorys"
        Me.Size = New System.Drawing.Size(368, 534)
        Me.PanelEx1.ResumeLayout(False)
        Me.ctmsRepeat.ResumeLayout(False)
        Me.ctmsColor.ResumeLayout(False)
        Me.ctmsMulti.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHistory_ALL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
