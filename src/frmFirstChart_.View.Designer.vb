' View of frmFirstChart_ (the older first-visit chart): patient strip and buttons on top, the seven
' note sections (C/C, P/I, P/Hx, S/Hx, F/Hx, ROS, Plan) stacked on the left, each a table of a title
' panel over its text box, with splitters between them, the history grid on the right, and the hidden
' code-pick panel that 약속조회 shows.
Partial Class frmFirstChart_

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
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
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.DropDownButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlPI = New DevComponents.DotNetBar.PanelEx()
        Me.txtPI = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.pnlPHx = New DevComponents.DotNetBar.PanelEx()
        Me.txtPHx = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pnlSHx = New DevComponents.DotNetBar.PanelEx()
        Me.txtSHx = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter5 = New System.Windows.Forms.Splitter()
        Me.pnlFHx = New DevComponents.DotNetBar.PanelEx()
        Me.txtFHx = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter6 = New System.Windows.Forms.Splitter()
        Me.pnlROS = New DevComponents.DotNetBar.PanelEx()
        Me.txtROS = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter7 = New System.Windows.Forms.Splitter()
        Me.pnlPlan = New DevComponents.DotNetBar.PanelEx()
        Me.txtPlan = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlCC = New DevComponents.DotNetBar.PanelEx()
        Me.txtCC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkWe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkIb = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.sprHistory = New FarPoint.Win.Spread.FpSpread()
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
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.pnlTop.Controls.Add(Me.pnl_Top)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Size = New System.Drawing.Size(1000, 64)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 0
        '
        'pnl_Top
        '
        Me.pnl_Top.Controls.Add(Me.btnExit)
        Me.pnl_Top.Controls.Add(Me.btnDelete)
        Me.pnl_Top.Controls.Add(Me.btnCancel)
        Me.pnl_Top.Controls.Add(Me.btnSave)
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
        Me.pnl_Top.Size = New System.Drawing.Size(1000, 64)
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
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(666, 18)
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.Text = "저장"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 13
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(746, 18)
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.Text = "취소"
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 14
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(826, 18)
        Me.btnDelete.Size = New System.Drawing.Size(75, 26)
        Me.btnDelete.Text = "삭제"
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 15
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(906, 18)
        Me.btnExit.Size = New System.Drawing.Size(88, 26)
        Me.btnExit.Text = "닫기"
        Me.btnExit.DropDownControl = Me.pop화면저장
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel2.Controls.Add(Me.Splitter7)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel8)
        Me.Panel2.Controls.Add(Me.Splitter6)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel7)
        Me.Panel2.Controls.Add(Me.Splitter5)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel2.Controls.Add(Me.Splitter4)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel2.Controls.Add(Me.Splitter3)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel2.Controls.Add(Me.Splitter2)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Size = New System.Drawing.Size(600, 600)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Controls.Add(Me.pnlPI, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtPI, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Size = New System.Drawing.Size(600, 3)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.TabIndex = 1
        '
        'pnlPI
        '
        Me.pnlPI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPI.Text = "P/I"
        Me.pnlPI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlPI.Name = "pnlPI"
        Me.pnlPI.TabIndex = 0
        '
        'txtPI
        '
        Me.txtPI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPI.Multiline = True
        Me.txtPI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPI.Name = "txtPI"
        Me.txtPI.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Controls.Add(Me.pnlPHx, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPHx, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Size = New System.Drawing.Size(600, 3)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.TabIndex = 3
        '
        'pnlPHx
        '
        Me.pnlPHx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPHx.Text = "P/Hx"
        Me.pnlPHx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlPHx.Name = "pnlPHx"
        Me.pnlPHx.TabIndex = 0
        '
        'txtPHx
        '
        Me.txtPHx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPHx.Multiline = True
        Me.txtPHx.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPHx.Name = "txtPHx"
        Me.txtPHx.TabIndex = 1
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Controls.Add(Me.pnlSHx, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtSHx, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.TabIndex = 4
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Size = New System.Drawing.Size(600, 3)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.TabIndex = 5
        '
        'pnlSHx
        '
        Me.pnlSHx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSHx.Text = "S/Hx"
        Me.pnlSHx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlSHx.Name = "pnlSHx"
        Me.pnlSHx.TabIndex = 0
        '
        'txtSHx
        '
        Me.txtSHx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSHx.Multiline = True
        Me.txtSHx.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSHx.Name = "txtSHx"
        Me.txtSHx.TabIndex = 1
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Controls.Add(Me.pnlFHx, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtFHx, 0, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.TabIndex = 6
        '
        'Splitter5
        '
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter5.Size = New System.Drawing.Size(600, 3)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.TabIndex = 7
        '
        'pnlFHx
        '
        Me.pnlFHx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFHx.Text = "F/Hx"
        Me.pnlFHx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlFHx.Name = "pnlFHx"
        Me.pnlFHx.TabIndex = 0
        '
        'txtFHx
        '
        Me.txtFHx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFHx.Multiline = True
        Me.txtFHx.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFHx.Name = "txtFHx"
        Me.txtFHx.TabIndex = 1
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Controls.Add(Me.pnlROS, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.txtROS, 0, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.TabIndex = 8
        '
        'Splitter6
        '
        Me.Splitter6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter6.Size = New System.Drawing.Size(600, 3)
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.TabIndex = 9
        '
        'pnlROS
        '
        Me.pnlROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlROS.Text = "ROS"
        Me.pnlROS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlROS.Name = "pnlROS"
        Me.pnlROS.TabIndex = 0
        '
        'txtROS
        '
        Me.txtROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtROS.Multiline = True
        Me.txtROS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtROS.Name = "txtROS"
        Me.txtROS.TabIndex = 1
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Controls.Add(Me.pnlPlan, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.txtPlan, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.TabIndex = 10
        '
        'Splitter7
        '
        Me.Splitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter7.Size = New System.Drawing.Size(600, 3)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.TabIndex = 11
        '
        'pnlPlan
        '
        Me.pnlPlan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPlan.Text = "Plan"
        Me.pnlPlan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlPlan.Name = "pnlPlan"
        Me.pnlPlan.TabIndex = 0
        '
        'txtPlan
        '
        Me.txtPlan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlan.Multiline = True
        Me.txtPlan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPlan.Name = "txtPlan"
        Me.txtPlan.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Controls.Add(Me.pnlCC, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCC, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(600, 90)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'pnlCC
        '
        Me.pnlCC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCC.Text = "C/C"
        Me.pnlCC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlCC.Name = "pnlCC"
        Me.pnlCC.TabIndex = 0
        '
        'txtCC
        '
        Me.txtCC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCC.Multiline = True
        Me.txtCC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCC.Name = "txtCC"
        Me.txtCC.TabIndex = 1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Splitter1.Size = New System.Drawing.Size(4, 600)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.sprHistory)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 3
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
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.sprJo)
        Me.pnlSearch.Controls.Add(Me.pnlJoTitle)
        Me.pnlSearch.Location = New System.Drawing.Point(50, 200)
        Me.pnlSearch.Size = New System.Drawing.Size(520, 320)
        Me.pnlSearch.Visible = False
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.TabIndex = 4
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
        Me.barDockControlTop.TabIndex = 5
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlBottom.Name = "barDockControlBottom"
        Me.barDockControlBottom.TabIndex = 6
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlLeft.Name = "barDockControlLeft"
        Me.barDockControlLeft.TabIndex = 7
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 0)
        Me.barDockControlRight.Name = "barDockControlRight"
        Me.barDockControlRight.TabIndex = 8
        '
        'frmFirstChart_
        '
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlTop)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Text = "초진차트"
        Me.Name = "frmFirstChart_"
        Me.pnlJoTitle.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnl_Top.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.sprHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pop화면저장, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
