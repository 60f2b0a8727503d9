' View of frmFirstChart (the first-visit chart): patient strip and buttons on top, the ten note
' sections (C/C, P/I, P/Hx, S/Hx, F/Hx, ROS, Plan, S/E, Lab, Diag) stacked on the left, each a title
' panel over its text box with a splitter, the history grid on the right, and the hidden code-pick
' panel that 약속조회 shows. 항목순서불러오기 re-stacks the sections in the saved order.
Partial Class frmFirstChart

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.pnl_Top = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFirstYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtYuhyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtWeibgu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.txtJinchal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.DropDownButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.RichTextBoxFontControler1 = New cspControls.RichTextBoxFontControler()
        Me.btnFontReset = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlLeft = New DevExpress.XtraEditors.PanelControl()
        Me.SplitterDIAG = New System.Windows.Forms.Splitter()
        Me.pnlDIAG = New System.Windows.Forms.Panel()
        Me.SplitterLAB = New System.Windows.Forms.Splitter()
        Me.pnlLAB = New System.Windows.Forms.Panel()
        Me.SplitterSE = New System.Windows.Forms.Splitter()
        Me.pnlSE = New System.Windows.Forms.Panel()
        Me.SplitterPLAN = New System.Windows.Forms.Splitter()
        Me.pnlPLAN = New System.Windows.Forms.Panel()
        Me.SplitterROS = New System.Windows.Forms.Splitter()
        Me.pnlROS = New System.Windows.Forms.Panel()
        Me.SplitterFHX = New System.Windows.Forms.Splitter()
        Me.pnlFHX = New System.Windows.Forms.Panel()
        Me.SplitterSHX = New System.Windows.Forms.Splitter()
        Me.pnlSHX = New System.Windows.Forms.Panel()
        Me.SplitterPHX = New System.Windows.Forms.Splitter()
        Me.pnlPHX = New System.Windows.Forms.Panel()
        Me.SplitterPI = New System.Windows.Forms.Splitter()
        Me.pnlPI = New System.Windows.Forms.Panel()
        Me.SplitterCC = New System.Windows.Forms.Splitter()
        Me.pnlCC = New System.Windows.Forms.Panel()
        Me.SplitterLeft = New System.Windows.Forms.Splitter()
        Me.pnlRight = New DevExpress.XtraEditors.PanelControl()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkWe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkIb = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.sprHistory = New FarPoint.Win.Spread.FpSpread()
        Me.pnlCCTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtCC = New System.Windows.Forms.RichTextBox()
        Me.pnlPITitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtPI = New System.Windows.Forms.RichTextBox()
        Me.pnlPHXTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtPHX = New System.Windows.Forms.RichTextBox()
        Me.pnlSHXTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtSHX = New System.Windows.Forms.RichTextBox()
        Me.pnlFHXTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtFHX = New System.Windows.Forms.RichTextBox()
        Me.pnlROSTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtROS = New System.Windows.Forms.RichTextBox()
        Me.pnlPLANTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtPLAN = New System.Windows.Forms.RichTextBox()
        Me.pnlSETitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtSE = New System.Windows.Forms.RichTextBox()
        Me.pnlLABTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtLAB = New System.Windows.Forms.RichTextBox()
        Me.pnlDIAGTitle = New DevComponents.DotNetBar.PanelEx()
        Me.txtDIAG = New System.Windows.Forms.RichTextBox()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.pnlJoTitle = New DevComponents.DotNetBar.PanelEx()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.sprJo = New FarPoint.Win.Spread.FpSpread()
        Me.ctmsHangmok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.약속등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.약속조회ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.경과기록으로전송 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bBtn화면저장 = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtn화면초기화 = New DevExpress.XtraBars.BarButtonItem()
        Me.pop화면저장 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.sprHistory_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprJo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop.SuspendLayout()
        Me.pnl_Top.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelControl1.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        Me.pnlDIAG.SuspendLayout()
        Me.pnlLAB.SuspendLayout()
        Me.pnlSE.SuspendLayout()
        Me.pnlPLAN.SuspendLayout()
        Me.pnlROS.SuspendLayout()
        Me.pnlFHX.SuspendLayout()
        Me.pnlSHX.SuspendLayout()
        Me.pnlPHX.SuspendLayout()
        Me.pnlPI.SuspendLayout()
        Me.pnlCC.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlJoTitle.SuspendLayout()
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHistory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pop화면저장, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.PanelEx1)
        Me.pnlTop.Controls.Add(Me.pnl_Top)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Size = New System.Drawing.Size(1000, 64)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 0
        '
        'pnl_Top
        '
        Me.pnl_Top.Controls.Add(Me.txtJinchal)
        Me.pnl_Top.Controls.Add(Me.LabelX21)
        Me.pnl_Top.Controls.Add(Me.txtWeibgu)
        Me.pnl_Top.Controls.Add(Me.LabelX6)
        Me.pnl_Top.Controls.Add(Me.txtYuhyung)
        Me.pnl_Top.Controls.Add(Me.LabelX4)
        Me.pnl_Top.Controls.Add(Me.dtpTime)
        Me.pnl_Top.Controls.Add(Me.dtpFirstYmd)
        Me.pnl_Top.Controls.Add(Me.LabelX3)
        Me.pnl_Top.Controls.Add(Me.txtSuname)
        Me.pnl_Top.Controls.Add(Me.LabelX2)
        Me.pnl_Top.Controls.Add(Me.txtChart)
        Me.pnl_Top.Controls.Add(Me.LabelX1)
        Me.pnl_Top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Top.Name = "pnl_Top"
        Me.pnl_Top.TabIndex = 0
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(6, 6)
        Me.LabelX1.Size = New System.Drawing.Size(50, 21)
        Me.LabelX1.Text = "차트"
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.TabIndex = 0
        '
        'txtChart
        '
        Me.txtChart.Location = New System.Drawing.Point(58, 6)
        Me.txtChart.Size = New System.Drawing.Size(80, 21)
        Me.txtChart.ReadOnly = True
        Me.txtChart.Name = "txtChart"
        Me.txtChart.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(144, 6)
        Me.LabelX2.Size = New System.Drawing.Size(50, 21)
        Me.LabelX2.Text = "성명"
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.TabIndex = 2
        '
        'txtSuname
        '
        Me.txtSuname.Location = New System.Drawing.Point(196, 6)
        Me.txtSuname.Size = New System.Drawing.Size(90, 21)
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(292, 6)
        Me.LabelX3.Size = New System.Drawing.Size(50, 21)
        Me.LabelX3.Text = "작성일"
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.TabIndex = 4
        '
        'dtpFirstYmd
        '
        Me.dtpFirstYmd.Location = New System.Drawing.Point(344, 6)
        Me.dtpFirstYmd.Size = New System.Drawing.Size(110, 21)
        Me.dtpFirstYmd.Name = "dtpFirstYmd"
        Me.dtpFirstYmd.TabIndex = 5
        '
        'dtpTime
        '
        Me.dtpTime.CustomFormat = "HH:mm"
        Me.dtpTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtpTime.MonthCalendar.Visible = False
        Me.dtpTime.Location = New System.Drawing.Point(458, 6)
        Me.dtpTime.Size = New System.Drawing.Size(70, 21)
        Me.dtpTime.Name = "dtpTime"
        Me.dtpTime.TabIndex = 6
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(6, 34)
        Me.LabelX4.Size = New System.Drawing.Size(50, 21)
        Me.LabelX4.Text = "유형"
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.TabIndex = 7
        '
        'txtYuhyung
        '
        Me.txtYuhyung.Location = New System.Drawing.Point(58, 34)
        Me.txtYuhyung.Size = New System.Drawing.Size(80, 21)
        Me.txtYuhyung.ReadOnly = True
        Me.txtYuhyung.Name = "txtYuhyung"
        Me.txtYuhyung.TabIndex = 8
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(144, 34)
        Me.LabelX6.Size = New System.Drawing.Size(50, 21)
        Me.LabelX6.Text = "외/입"
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.TabIndex = 9
        '
        'txtWeibgu
        '
        Me.txtWeibgu.Location = New System.Drawing.Point(196, 34)
        Me.txtWeibgu.Size = New System.Drawing.Size(90, 21)
        Me.txtWeibgu.ReadOnly = True
        Me.txtWeibgu.Name = "txtWeibgu"
        Me.txtWeibgu.TabIndex = 10
        '
        'LabelX21
        '
        Me.LabelX21.Location = New System.Drawing.Point(292, 34)
        Me.LabelX21.Size = New System.Drawing.Size(50, 21)
        Me.LabelX21.Text = "진찰의"
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.TabIndex = 11
        '
        'txtJinchal
        '
        Me.txtJinchal.Location = New System.Drawing.Point(344, 34)
        Me.txtJinchal.Size = New System.Drawing.Size(184, 21)
        Me.txtJinchal.ReadOnly = True
        Me.txtJinchal.Name = "txtJinchal"
        Me.txtJinchal.TabIndex = 12
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.btnExit)
        Me.PanelEx1.Controls.Add(Me.btnDelete)
        Me.PanelEx1.Controls.Add(Me.btnCancel)
        Me.PanelEx1.Controls.Add(Me.btnSave)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelEx1.Size = New System.Drawing.Size(330, 60)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(4, 18)
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.Text = "저장"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(84, 18)
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.Text = "취소"
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(164, 18)
        Me.btnDelete.Size = New System.Drawing.Size(75, 26)
        Me.btnDelete.Text = "삭제"
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 2
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(244, 18)
        Me.btnExit.Size = New System.Drawing.Size(80, 26)
        Me.btnExit.Text = "닫기"
        Me.btnExit.DropDownControl = Me.pop화면저장
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 3
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnFontReset)
        Me.PanelControl1.Controls.Add(Me.RichTextBoxFontControler1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Size = New System.Drawing.Size(1000, 30)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.TabIndex = 1
        '
        'RichTextBoxFontControler1
        '
        Me.RichTextBoxFontControler1.Location = New System.Drawing.Point(4, 3)
        Me.RichTextBoxFontControler1.Size = New System.Drawing.Size(420, 24)
        Me.RichTextBoxFontControler1.Name = "RichTextBoxFontControler1"
        Me.RichTextBoxFontControler1.TabIndex = 0
        '
        'btnFontReset
        '
        Me.btnFontReset.Location = New System.Drawing.Point(430, 3)
        Me.btnFontReset.Size = New System.Drawing.Size(80, 24)
        Me.btnFontReset.Text = "글꼴 초기화"
        Me.btnFontReset.Name = "btnFontReset"
        Me.btnFontReset.TabIndex = 1
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.pnlCC)
        Me.pnlLeft.Controls.Add(Me.SplitterCC)
        Me.pnlLeft.Controls.Add(Me.pnlPI)
        Me.pnlLeft.Controls.Add(Me.SplitterPI)
        Me.pnlLeft.Controls.Add(Me.pnlPHX)
        Me.pnlLeft.Controls.Add(Me.SplitterPHX)
        Me.pnlLeft.Controls.Add(Me.pnlSHX)
        Me.pnlLeft.Controls.Add(Me.SplitterSHX)
        Me.pnlLeft.Controls.Add(Me.pnlFHX)
        Me.pnlLeft.Controls.Add(Me.SplitterFHX)
        Me.pnlLeft.Controls.Add(Me.pnlROS)
        Me.pnlLeft.Controls.Add(Me.SplitterROS)
        Me.pnlLeft.Controls.Add(Me.pnlPLAN)
        Me.pnlLeft.Controls.Add(Me.SplitterPLAN)
        Me.pnlLeft.Controls.Add(Me.pnlSE)
        Me.pnlLeft.Controls.Add(Me.SplitterSE)
        Me.pnlLeft.Controls.Add(Me.pnlLAB)
        Me.pnlLeft.Controls.Add(Me.SplitterLAB)
        Me.pnlLeft.Controls.Add(Me.pnlDIAG)
        Me.pnlLeft.Controls.Add(Me.SplitterDIAG)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Size = New System.Drawing.Size(600, 600)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.TabIndex = 2
        '
        'SplitterDIAG
        '
        Me.SplitterDIAG.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterDIAG.Size = New System.Drawing.Size(600, 3)
        Me.SplitterDIAG.Name = "SplitterDIAG"
        Me.SplitterDIAG.TabIndex = 0
        '
        'pnlDIAG
        '
        Me.pnlDIAG.Controls.Add(Me.txtDIAG)
        Me.pnlDIAG.Controls.Add(Me.pnlDIAGTitle)
        Me.pnlDIAG.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDIAG.Size = New System.Drawing.Size(600, 56)
        Me.pnlDIAG.Name = "pnlDIAG"
        Me.pnlDIAG.TabIndex = 1
        '
        'SplitterLAB
        '
        Me.SplitterLAB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterLAB.Size = New System.Drawing.Size(600, 3)
        Me.SplitterLAB.Name = "SplitterLAB"
        Me.SplitterLAB.TabIndex = 2
        '
        'pnlLAB
        '
        Me.pnlLAB.Controls.Add(Me.txtLAB)
        Me.pnlLAB.Controls.Add(Me.pnlLABTitle)
        Me.pnlLAB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLAB.Size = New System.Drawing.Size(600, 56)
        Me.pnlLAB.Name = "pnlLAB"
        Me.pnlLAB.TabIndex = 3
        '
        'SplitterSE
        '
        Me.SplitterSE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterSE.Size = New System.Drawing.Size(600, 3)
        Me.SplitterSE.Name = "SplitterSE"
        Me.SplitterSE.TabIndex = 4
        '
        'pnlSE
        '
        Me.pnlSE.Controls.Add(Me.txtSE)
        Me.pnlSE.Controls.Add(Me.pnlSETitle)
        Me.pnlSE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSE.Size = New System.Drawing.Size(600, 56)
        Me.pnlSE.Name = "pnlSE"
        Me.pnlSE.TabIndex = 5
        '
        'SplitterPLAN
        '
        Me.SplitterPLAN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterPLAN.Size = New System.Drawing.Size(600, 3)
        Me.SplitterPLAN.Name = "SplitterPLAN"
        Me.SplitterPLAN.TabIndex = 6
        '
        'pnlPLAN
        '
        Me.pnlPLAN.Controls.Add(Me.txtPLAN)
        Me.pnlPLAN.Controls.Add(Me.pnlPLANTitle)
        Me.pnlPLAN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPLAN.Size = New System.Drawing.Size(600, 56)
        Me.pnlPLAN.Name = "pnlPLAN"
        Me.pnlPLAN.TabIndex = 7
        '
        'SplitterROS
        '
        Me.SplitterROS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterROS.Size = New System.Drawing.Size(600, 3)
        Me.SplitterROS.Name = "SplitterROS"
        Me.SplitterROS.TabIndex = 8
        '
        'pnlROS
        '
        Me.pnlROS.Controls.Add(Me.txtROS)
        Me.pnlROS.Controls.Add(Me.pnlROSTitle)
        Me.pnlROS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlROS.Size = New System.Drawing.Size(600, 56)
        Me.pnlROS.Name = "pnlROS"
        Me.pnlROS.TabIndex = 9
        '
        'SplitterFHX
        '
        Me.SplitterFHX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterFHX.Size = New System.Drawing.Size(600, 3)
        Me.SplitterFHX.Name = "SplitterFHX"
        Me.SplitterFHX.TabIndex = 10
        '
        'pnlFHX
        '
        Me.pnlFHX.Controls.Add(Me.txtFHX)
        Me.pnlFHX.Controls.Add(Me.pnlFHXTitle)
        Me.pnlFHX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFHX.Size = New System.Drawing.Size(600, 56)
        Me.pnlFHX.Name = "pnlFHX"
        Me.pnlFHX.TabIndex = 11
        '
        'SplitterSHX
        '
        Me.SplitterSHX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterSHX.Size = New System.Drawing.Size(600, 3)
        Me.SplitterSHX.Name = "SplitterSHX"
        Me.SplitterSHX.TabIndex = 12
        '
        'pnlSHX
        '
        Me.pnlSHX.Controls.Add(Me.txtSHX)
        Me.pnlSHX.Controls.Add(Me.pnlSHXTitle)
        Me.pnlSHX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSHX.Size = New System.Drawing.Size(600, 56)
        Me.pnlSHX.Name = "pnlSHX"
        Me.pnlSHX.TabIndex = 13
        '
        'SplitterPHX
        '
        Me.SplitterPHX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterPHX.Size = New System.Drawing.Size(600, 3)
        Me.SplitterPHX.Name = "SplitterPHX"
        Me.SplitterPHX.TabIndex = 14
        '
        'pnlPHX
        '
        Me.pnlPHX.Controls.Add(Me.txtPHX)
        Me.pnlPHX.Controls.Add(Me.pnlPHXTitle)
        Me.pnlPHX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPHX.Size = New System.Drawing.Size(600, 56)
        Me.pnlPHX.Name = "pnlPHX"
        Me.pnlPHX.TabIndex = 15
        '
        'SplitterPI
        '
        Me.SplitterPI.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterPI.Size = New System.Drawing.Size(600, 3)
        Me.SplitterPI.Name = "SplitterPI"
        Me.SplitterPI.TabIndex = 16
        '
        'pnlPI
        '
        Me.pnlPI.Controls.Add(Me.txtPI)
        Me.pnlPI.Controls.Add(Me.pnlPITitle)
        Me.pnlPI.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPI.Size = New System.Drawing.Size(600, 56)
        Me.pnlPI.Name = "pnlPI"
        Me.pnlPI.TabIndex = 17
        '
        'SplitterCC
        '
        Me.SplitterCC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterCC.Size = New System.Drawing.Size(600, 3)
        Me.SplitterCC.Name = "SplitterCC"
        Me.SplitterCC.TabIndex = 18
        '
        'pnlCC
        '
        Me.pnlCC.Controls.Add(Me.txtCC)
        Me.pnlCC.Controls.Add(Me.pnlCCTitle)
        Me.pnlCC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCC.Size = New System.Drawing.Size(600, 90)
        Me.pnlCC.Name = "pnlCC"
        Me.pnlCC.TabIndex = 19
        '
        'SplitterLeft
        '
        Me.SplitterLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitterLeft.Size = New System.Drawing.Size(4, 600)
        Me.SplitterLeft.Name = "SplitterLeft"
        Me.SplitterLeft.TabIndex = 3
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.sprHistory)
        Me.pnlRight.Controls.Add(Me.Panel4)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.chkIb)
        Me.Panel4.Controls.Add(Me.chkWe)
        Me.Panel4.Controls.Add(Me.chkAll)
        Me.Panel4.Controls.Add(Me.LabelX5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Size = New System.Drawing.Size(300, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 0
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(4, 4)
        Me.LabelX5.Size = New System.Drawing.Size(60, 21)
        Me.LabelX5.Text = "과거기록"
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.TabIndex = 0
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(70, 4)
        Me.chkAll.Size = New System.Drawing.Size(60, 21)
        Me.chkAll.Text = "전체"
        Me.chkAll.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkAll.Name = "chkAll"
        Me.chkAll.TabIndex = 1
        '
        'chkWe
        '
        Me.chkWe.Location = New System.Drawing.Point(134, 4)
        Me.chkWe.Size = New System.Drawing.Size(60, 21)
        Me.chkWe.Text = "외래"
        Me.chkWe.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkWe.Checked = True
        Me.chkWe.Name = "chkWe"
        Me.chkWe.TabIndex = 2
        '
        'chkIb
        '
        Me.chkIb.Location = New System.Drawing.Point(198, 4)
        Me.chkIb.Size = New System.Drawing.Size(60, 21)
        Me.chkIb.Text = "입원"
        Me.chkIb.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkIb.Name = "chkIb"
        Me.chkIb.TabIndex = 3
        '
        'sprHistory
        '
        Me.sprHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHistory_Sheet1})
        Me.sprHistory.Name = "sprHistory"
        Me.sprHistory.TabIndex = 1
        '
        'sprHistory_Sheet1
        '
        Me.sprHistory_Sheet1.Reset()
        Me.sprHistory_Sheet1.SheetName = "Sheet1"
        Me.sprHistory_Sheet1.RowCount = 0
        Me.sprHistory_Sheet1.ColumnCount = 6
        Me.sprHistory_Sheet1.Columns(0).Label = "사업"
        Me.sprHistory_Sheet1.Columns(1).Label = "일자"
        Me.sprHistory_Sheet1.Columns(2).Label = "시간"
        Me.sprHistory_Sheet1.Columns(3).Label = "외/입"
        Me.sprHistory_Sheet1.Columns(4).Label = "유형"
        Me.sprHistory_Sheet1.Columns(5).Label = "진찰"
        Me.sprHistory_Sheet1.Columns(0).Width = 120
        Me.sprHistory_Sheet1.Columns(1).Width = 90
        '
        'pnlCCTitle
        '
        Me.pnlCCTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCCTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlCCTitle.Text = "C/C"
        Me.pnlCCTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlCCTitle.Name = "pnlCCTitle"
        Me.pnlCCTitle.TabIndex = 0
        '
        'txtCC
        '
        Me.txtCC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCC.Name = "txtCC"
        Me.txtCC.TabIndex = 1
        '
        'pnlPITitle
        '
        Me.pnlPITitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPITitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlPITitle.Text = "P/I"
        Me.pnlPITitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlPITitle.Name = "pnlPITitle"
        Me.pnlPITitle.TabIndex = 0
        '
        'txtPI
        '
        Me.txtPI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPI.Name = "txtPI"
        Me.txtPI.TabIndex = 1
        '
        'pnlPHXTitle
        '
        Me.pnlPHXTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPHXTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlPHXTitle.Text = "P/Hx"
        Me.pnlPHXTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlPHXTitle.Name = "pnlPHXTitle"
        Me.pnlPHXTitle.TabIndex = 0
        '
        'txtPHX
        '
        Me.txtPHX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPHX.Name = "txtPHX"
        Me.txtPHX.TabIndex = 1
        '
        'pnlSHXTitle
        '
        Me.pnlSHXTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSHXTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlSHXTitle.Text = "S/Hx"
        Me.pnlSHXTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlSHXTitle.Name = "pnlSHXTitle"
        Me.pnlSHXTitle.TabIndex = 0
        '
        'txtSHX
        '
        Me.txtSHX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSHX.Name = "txtSHX"
        Me.txtSHX.TabIndex = 1
        '
        'pnlFHXTitle
        '
        Me.pnlFHXTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFHXTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlFHXTitle.Text = "F/Hx"
        Me.pnlFHXTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlFHXTitle.Name = "pnlFHXTitle"
        Me.pnlFHXTitle.TabIndex = 0
        '
        'txtFHX
        '
        Me.txtFHX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFHX.Name = "txtFHX"
        Me.txtFHX.TabIndex = 1
        '
        'pnlROSTitle
        '
        Me.pnlROSTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlROSTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlROSTitle.Text = "ROS"
        Me.pnlROSTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlROSTitle.Name = "pnlROSTitle"
        Me.pnlROSTitle.TabIndex = 0
        '
        'txtROS
        '
        Me.txtROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtROS.Name = "txtROS"
        Me.txtROS.TabIndex = 1
        '
        'pnlPLANTitle
        '
        Me.pnlPLANTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPLANTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlPLANTitle.Text = "Plan"
        Me.pnlPLANTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlPLANTitle.Name = "pnlPLANTitle"
        Me.pnlPLANTitle.TabIndex = 0
        '
        'txtPLAN
        '
        Me.txtPLAN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPLAN.Name = "txtPLAN"
        Me.txtPLAN.TabIndex = 1
        '
        'pnlSETitle
        '
        Me.pnlSETitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSETitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlSETitle.Text = "S/E"
        Me.pnlSETitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlSETitle.Name = "pnlSETitle"
        Me.pnlSETitle.TabIndex = 0
        '
        'txtSE
        '
        Me.txtSE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSE.Name = "txtSE"
        Me.txtSE.TabIndex = 1
        '
        'pnlLABTitle
        '
        Me.pnlLABTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLABTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlLABTitle.Text = "Lab"
        Me.pnlLABTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlLABTitle.Name = "pnlLABTitle"
        Me.pnlLABTitle.TabIndex = 0
        '
        'txtLAB
        '
        Me.txtLAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLAB.Name = "txtLAB"
        Me.txtLAB.TabIndex = 1
        '
        'pnlDIAGTitle
        '
        Me.pnlDIAGTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDIAGTitle.Size = New System.Drawing.Size(600, 22)
        Me.pnlDIAGTitle.Text = "Diag"
        Me.pnlDIAGTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlDIAGTitle.Name = "pnlDIAGTitle"
        Me.pnlDIAGTitle.TabIndex = 0
        '
        'txtDIAG
        '
        Me.txtDIAG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDIAG.Name = "txtDIAG"
        Me.txtDIAG.TabIndex = 1
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.sprJo)
        Me.pnlSearch.Controls.Add(Me.pnlJoTitle)
        Me.pnlSearch.Location = New System.Drawing.Point(50, 200)
        Me.pnlSearch.Size = New System.Drawing.Size(520, 320)
        Me.pnlSearch.Visible = False
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.TabIndex = 5
        '
        'pnlJoTitle
        '
        Me.pnlJoTitle.Controls.Add(Me.btnEnd)
        Me.pnlJoTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlJoTitle.Size = New System.Drawing.Size(520, 26)
        Me.pnlJoTitle.Text = "약속 상용구"
        Me.pnlJoTitle.Name = "pnlJoTitle"
        Me.pnlJoTitle.TabIndex = 0
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.Location = New System.Drawing.Point(462, 1)
        Me.btnEnd.Size = New System.Drawing.Size(54, 23)
        Me.btnEnd.Text = "닫기"
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.TabIndex = 0
        '
        'sprJo
        '
        Me.sprJo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprJo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJo_Sheet1})
        Me.sprJo.Name = "sprJo"
        Me.sprJo.TabIndex = 1
        '
        'sprJo_Sheet1
        '
        Me.sprJo_Sheet1.Reset()
        Me.sprJo_Sheet1.SheetName = "Sheet1"
        Me.sprJo_Sheet1.RowCount = 0
        Me.sprJo_Sheet1.ColumnCount = 4
        Me.sprJo_Sheet1.Columns(1).Label = "코드"
        Me.sprJo_Sheet1.Columns(2).Label = "구분"
        Me.sprJo_Sheet1.Columns(3).Label = "내용"
        Me.sprJo_Sheet1.Columns(3).Width = 320
        '
        'ctmsHangmok
        '
        Me.ctmsHangmok.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.약속등록, Me.약속조회ToolStripMenuItem})
        Me.ctmsHangmok.Size = New System.Drawing.Size(150, 48)
        Me.ctmsHangmok.Name = "ctmsHangmok"
        '
        '약속등록
        '
        Me.약속등록.Text = "약속등록"
        Me.약속등록.Name = "약속등록"
        '
        '약속조회ToolStripMenuItem
        '
        Me.약속조회ToolStripMenuItem.Text = "약속조회"
        Me.약속조회ToolStripMenuItem.Name = "약속조회ToolStripMenuItem"
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.삭제, Me.경과기록으로전송})
        Me.ctms.Size = New System.Drawing.Size(170, 48)
        Me.ctms.Name = "ctms"
        '
        '삭제
        '
        Me.삭제.Text = "삭제"
        Me.삭제.Name = "삭제"
        '
        '경과기록으로전송
        '
        Me.경과기록으로전송.Text = "경과기록으로 전송"
        Me.경과기록으로전송.Name = "경과기록으로전송"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bBtn화면저장, Me.bBtn화면초기화})
        Me.BarManager1.MaxItemId = 2
        '
        'bBtn화면저장
        '
        Me.bBtn화면저장.Caption = "화면 저장"
        Me.bBtn화면저장.Id = 0
        Me.bBtn화면저장.Name = "bBtn화면저장"
        '
        'bBtn화면초기화
        '
        Me.bBtn화면초기화.Caption = "화면 초기화"
        Me.bBtn화면초기화.Id = 1
        Me.bBtn화면초기화.Name = "bBtn화면초기화"
        '
        'pop화면저장
        '
        Me.pop화면저장.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bBtn화면저장), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtn화면초기화)})
        Me.pop화면저장.Manager = Me.BarManager1
        Me.pop화면저장.Name = "pop화면저장"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlTop.Name = "barDockControlTop"
        Me.barDockControlTop.TabIndex = 6
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlBottom.Name = "barDockControlBottom"
        Me.barDockControlBottom.TabIndex = 7
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlLeft.Name = "barDockControlLeft"
        Me.barDockControlLeft.TabIndex = 8
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlRight.Name = "barDockControlRight"
        Me.barDockControlRight.TabIndex = 9
        '
        'frmFirstChart
        '
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.SplitterLeft)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.pnlTop)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Text = "초진차트"
        Me.Name = "frmFirstChart"
        Me.pnlJoTitle.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlCC.ResumeLayout(False)
        Me.pnlPI.ResumeLayout(False)
        Me.pnlPHX.ResumeLayout(False)
        Me.pnlSHX.ResumeLayout(False)
        Me.pnlFHX.ResumeLayout(False)
        Me.pnlROS.ResumeLayout(False)
        Me.pnlPLAN.ResumeLayout(False)
        Me.pnlSE.ResumeLayout(False)
        Me.pnlLAB.ResumeLayout(False)
        Me.pnlDIAG.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.pnl_Top.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.sprHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pop화면저장, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        ' Mono's RichTextBox drops the character formatting (sizes, bold, colour) of a rich text set before its window is
        ' made, and DataLoad sets the chart's texts before the form shows: the boxes' windows are made with the view.
        For Each box In {Me.txtCC, Me.txtPI, Me.txtPHX, Me.txtSHX, Me.txtFHX, Me.txtROS, Me.txtPLAN, Me.txtSE, Me.txtLAB, Me.txtDIAG}
            Dim made = box.Handle
        Next

    End Sub

End Class
