Partial Class frmReading
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim GcTextBoxCellType1 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType2 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType3 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType4 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReading))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.tdb_RTime = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.JrymdLabel = New DevComponents.DotNetBar.LabelX()
        Me.lab_Bscode = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.lab_SexAge = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.YuhyungLabel = New DevComponents.DotNetBar.LabelX()
        Me.lab_Chart = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.lab_Suname = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.dtp_Rymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.CymdDatePicker = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbPandokJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.btn_Save = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Exit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Delete = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.sprHis = New FarPoint.Win.Spread.FpSpread()
        Me.sprHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.sprReading = New FarPoint.Win.Spread.FpSpread()
        Me.sprReading_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.tab_main = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.txt_Reading = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.mnuRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.lblYsMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btn_sCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_sDelet = New DevComponents.DotNetBar.ButtonX()
        Me.btn_sOK = New DevComponents.DotNetBar.ButtonX()
        Me.btn_sSoSave = New DevComponents.DotNetBar.ButtonX()
        Me.btn_sSoResult = New DevComponents.DotNetBar.ButtonX()
        Me.tab_Reading1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txt_Readings = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.tab_Reading0 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.itemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.com_Font = New DevComponents.DotNetBar.ComboBoxItem()
        Me.com_FontSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.comboItem1 = New DevComponents.Editors.ComboItem()
        Me.comboItem2 = New DevComponents.Editors.ComboItem()
        Me.comboItem3 = New DevComponents.Editors.ComboItem()
        Me.comboItem4 = New DevComponents.Editors.ComboItem()
        Me.comboItem5 = New DevComponents.Editors.ComboItem()
        Me.comboItem6 = New DevComponents.Editors.ComboItem()
        Me.comboItem7 = New DevComponents.Editors.ComboItem()
        Me.comboItem8 = New DevComponents.Editors.ComboItem()
        Me.comboItem9 = New DevComponents.Editors.ComboItem()
        Me.itemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.btn_FontBold = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_FontItalic = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Underline = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_FontStrike = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_TextColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ctmsReading = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.판독취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx2.SuspendLayout()
        CType(Me.dtp_Rymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CymdDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.sprHis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHis_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReading_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.tab_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_main.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.mnuRightClick.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsReading.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.tdb_RTime)
        Me.PanelEx2.Controls.Add(Me.JrymdLabel)
        Me.PanelEx2.Controls.Add(Me.lab_Bscode)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.lab_SexAge)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.YuhyungLabel)
        Me.PanelEx2.Controls.Add(Me.lab_Chart)
        Me.PanelEx2.Controls.Add(Me.LabelX7)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Controls.Add(Me.LabelX8)
        Me.PanelEx2.Controls.Add(Me.lab_Suname)
        Me.PanelEx2.Controls.Add(Me.LabelX6)
        Me.PanelEx2.Controls.Add(Me.dtp_Rymd)
        Me.PanelEx2.Controls.Add(Me.CymdDatePicker)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 41)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1131, 58)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 12
        '
        'tdb_RTime
        '
        '
        '
        '
        Me.tdb_RTime.BackgroundStyle.Class = "TextBoxBorder"
        Me.tdb_RTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tdb_RTime.Location = New System.Drawing.Point(474, 29)
        Me.tdb_RTime.Mask = "99:99"
        Me.tdb_RTime.Name = "tdb_RTime"
        Me.tdb_RTime.Size = New System.Drawing.Size(46, 20)
        Me.tdb_RTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.tdb_RTime.TabIndex = 136
        Me.tdb_RTime.Text = ""
        Me.tdb_RTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'JrymdLabel
        '
        Me.JrymdLabel.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.JrymdLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.JrymdLabel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.JrymdLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.JrymdLabel.Location = New System.Drawing.Point(747, 7)
        Me.JrymdLabel.Name = "JrymdLabel"
        Me.JrymdLabel.Size = New System.Drawing.Size(86, 18)
        Me.JrymdLabel.SymbolSize = 10.0!
        Me.JrymdLabel.TabIndex = 133
        '
        'lab_Bscode
        '
        Me.lab_Bscode.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lab_Bscode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Bscode.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Bscode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_Bscode.Location = New System.Drawing.Point(584, 6)
        Me.lab_Bscode.Name = "lab_Bscode"
        Me.lab_Bscode.Size = New System.Drawing.Size(77, 18)
        Me.lab_Bscode.SymbolSize = 10.0!
        Me.lab_Bscode.TabIndex = 134
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(667, 7)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(88, 18)
        Me.LabelX3.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 128
        Me.LabelX3.Text = "처방일자 :"
        '
        'lab_SexAge
        '
        Me.lab_SexAge.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lab_SexAge.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_SexAge.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_SexAge.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_SexAge.Location = New System.Drawing.Point(460, 6)
        Me.lab_SexAge.Name = "lab_SexAge"
        Me.lab_SexAge.Size = New System.Drawing.Size(60, 18)
        Me.lab_SexAge.SymbolSize = 10.0!
        Me.lab_SexAge.TabIndex = 135
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX4.Location = New System.Drawing.Point(524, 6)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(63, 18)
        Me.LabelX4.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 129
        Me.LabelX4.Text = "병실 :"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX5.Location = New System.Drawing.Point(379, 6)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(81, 18)
        Me.LabelX5.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 130
        Me.LabelX5.Text = "성/나이 :"
        '
        'YuhyungLabel
        '
        Me.YuhyungLabel.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.YuhyungLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.YuhyungLabel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.YuhyungLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.YuhyungLabel.Location = New System.Drawing.Point(171, 6)
        Me.YuhyungLabel.Name = "YuhyungLabel"
        Me.YuhyungLabel.Size = New System.Drawing.Size(47, 18)
        Me.YuhyungLabel.SymbolSize = 10.0!
        Me.YuhyungLabel.TabIndex = 131
        '
        'lab_Chart
        '
        Me.lab_Chart.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lab_Chart.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Chart.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Chart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_Chart.Location = New System.Drawing.Point(99, 6)
        Me.lab_Chart.Name = "lab_Chart"
        Me.lab_Chart.Size = New System.Drawing.Size(66, 18)
        Me.lab_Chart.SymbolSize = 10.0!
        Me.lab_Chart.TabIndex = 131
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX7.Location = New System.Drawing.Point(245, 30)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(88, 18)
        Me.LabelX7.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 132
        Me.LabelX7.Text = "판독일자 :"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX1.Location = New System.Drawing.Point(8, 30)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 18)
        Me.LabelX1.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 132
        Me.LabelX1.Text = "촬영일자 :"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX8.Location = New System.Drawing.Point(10, 6)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(88, 18)
        Me.LabelX8.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 132
        Me.LabelX8.Text = "차트번호 :"
        '
        'lab_Suname
        '
        Me.lab_Suname.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lab_Suname.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Suname.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Suname.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_Suname.Location = New System.Drawing.Point(313, 6)
        Me.lab_Suname.Name = "lab_Suname"
        Me.lab_Suname.Size = New System.Drawing.Size(66, 18)
        Me.lab_Suname.SymbolSize = 10.0!
        Me.lab_Suname.TabIndex = 131
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX6.Location = New System.Drawing.Point(224, 6)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(88, 18)
        Me.LabelX6.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 132
        Me.LabelX6.Text = "수진자명 :"
        '
        'dtp_Rymd
        '
        '
        '
        '
        Me.dtp_Rymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtp_Rymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtp_Rymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtp_Rymd.ButtonDropDown.Visible = True
        Me.dtp_Rymd.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        '
        '
        '
        Me.dtp_Rymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtp_Rymd.IsPopupCalendarOpen = False
        Me.dtp_Rymd.Location = New System.Drawing.Point(333, 28)
        Me.dtp_Rymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtp_Rymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtp_Rymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtp_Rymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtp_Rymd.MonthCalendar.DaySize = New System.Drawing.Size(29, 18)
        Me.dtp_Rymd.MonthCalendar.DisplayMonth = New Date(2017, 2, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtp_Rymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtp_Rymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtp_Rymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtp_Rymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtp_Rymd.MonthCalendar.TodayButtonVisible = True
        Me.dtp_Rymd.Name = "dtp_Rymd"
        Me.dtp_Rymd.Size = New System.Drawing.Size(140, 22)
        Me.dtp_Rymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtp_Rymd.TabIndex = 44
        Me.dtp_Rymd.Value = New Date(2017, 2, 23, 19, 35, 32, 0)
        '
        'CymdDatePicker
        '
        '
        '
        '
        Me.CymdDatePicker.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.CymdDatePicker.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CymdDatePicker.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.CymdDatePicker.ButtonDropDown.Visible = True
        Me.CymdDatePicker.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        '
        '
        '
        Me.CymdDatePicker.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.CymdDatePicker.IsPopupCalendarOpen = False
        Me.CymdDatePicker.Location = New System.Drawing.Point(96, 28)
        Me.CymdDatePicker.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.CymdDatePicker.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.CymdDatePicker.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.CymdDatePicker.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CymdDatePicker.MonthCalendar.DaySize = New System.Drawing.Size(29, 18)
        Me.CymdDatePicker.MonthCalendar.DisplayMonth = New Date(2017, 2, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.CymdDatePicker.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.CymdDatePicker.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.CymdDatePicker.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.CymdDatePicker.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CymdDatePicker.MonthCalendar.TodayButtonVisible = True
        Me.CymdDatePicker.Name = "CymdDatePicker"
        Me.CymdDatePicker.Size = New System.Drawing.Size(140, 22)
        Me.CymdDatePicker.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CymdDatePicker.TabIndex = 44
        Me.CymdDatePicker.Value = New Date(2017, 2, 23, 19, 35, 32, 0)
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnPrint)
        Me.PanelEx1.Controls.Add(Me.cmbPandokJinchal)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.btn_Save)
        Me.PanelEx1.Controls.Add(Me.btn_Exit)
        Me.PanelEx1.Controls.Add(Me.btn_Delete)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1131, 41)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 11
        '
        'cmbPandokJinchal
        '
        Me.cmbPandokJinchal.DisplayMember = "Text"
        Me.cmbPandokJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPandokJinchal.FormattingEnabled = True
        Me.cmbPandokJinchal.ItemHeight = 15
        Me.cmbPandokJinchal.Location = New System.Drawing.Point(96, 9)
        Me.cmbPandokJinchal.Name = "cmbPandokJinchal"
        Me.cmbPandokJinchal.Size = New System.Drawing.Size(140, 21)
        Me.cmbPandokJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbPandokJinchal.TabIndex = 134
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(8, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(88, 18)
        Me.LabelX2.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 133
        Me.LabelX2.Text = "판독의사 :"
        '
        'btn_Save
        '
        Me.btn_Save.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_Save.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_Save.Location = New System.Drawing.Point(843, 3)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_Save.Size = New System.Drawing.Size(70, 34)
        Me.btn_Save.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Save.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
        Me.btn_Save.SymbolSize = 15.0!
        Me.btn_Save.TabIndex = 130
        Me.btn_Save.Text = "저장"
        '
        'btn_Exit
        '
        Me.btn_Exit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_Exit.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_Exit.Location = New System.Drawing.Point(1056, 3)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_Exit.Size = New System.Drawing.Size(70, 34)
        Me.btn_Exit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Exit.SubItemsExpandWidth = 15
        Me.btn_Exit.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF011)
        Me.btn_Exit.SymbolColor = System.Drawing.Color.Red
        Me.btn_Exit.SymbolSize = 15.0!
        Me.btn_Exit.TabIndex = 132
        Me.btn_Exit.Text = "종료"
        '
        'btn_Delete
        '
        Me.btn_Delete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_Delete.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_Delete.Location = New System.Drawing.Point(914, 3)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_Delete.Size = New System.Drawing.Size(70, 34)
        Me.btn_Delete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Delete.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF014)
        Me.btn_Delete.SymbolSize = 15.0!
        Me.btn_Delete.TabIndex = 129
        Me.btn_Delete.Text = "삭제"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.sprHis)
        Me.PanelEx3.Controls.Add(Me.Splitter1)
        Me.PanelEx3.Controls.Add(Me.sprReading)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx3.Location = New System.Drawing.Point(0, 99)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(622, 580)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 13
        Me.PanelEx3.Text = "PanelEx3"
        '
        'sprHis
        '
        Me.sprHis.AccessibleDescription = "sprHis, Sheet1, Row 0, Column 0, "
        Me.sprHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHis.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHis.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprHis.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprHis.Location = New System.Drawing.Point(0, 262)
        Me.sprHis.Name = "sprHis"
        Me.sprHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHis_Sheet1})
        Me.sprHis.Size = New System.Drawing.Size(622, 318)
        Me.sprHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprHis.TabIndex = 15
        Me.sprHis.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHis.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprHis.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprHis_Sheet1
        '
        Me.sprHis_Sheet1.Reset()
        Me.sprHis_Sheet1.SheetName = "Sheet1"
        Me.sprHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHis_Sheet1.ColumnCount = 4
        Me.sprHis_Sheet1.RowCount = 1
        Me.sprHis_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprHis_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprHis_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprHis_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "결과"
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprHis_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        GcTextBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType1.ClearCollection = True
        GcTextBoxCellType1.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprHis_Sheet1.Columns.Get(0).CellType = GcTextBoxCellType1
        Me.sprHis_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(0).Label = "일자"
        Me.sprHis_Sheet1.Columns.Get(0).Locked = True
        Me.sprHis_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprHis_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHis_Sheet1.Columns.Get(0).Width = 75.0!
        GcTextBoxCellType2.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType2.ClearCollection = True
        GcTextBoxCellType2.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprHis_Sheet1.Columns.Get(1).CellType = GcTextBoxCellType2
        Me.sprHis_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_Sheet1.Columns.Get(1).Label = "코드"
        Me.sprHis_Sheet1.Columns.Get(1).Locked = True
        Me.sprHis_Sheet1.Columns.Get(1).Tag = "코드"
        Me.sprHis_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GcTextBoxCellType3.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType3.ClearCollection = True
        GcTextBoxCellType3.Multiline = True
        GcTextBoxCellType3.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprHis_Sheet1.Columns.Get(2).CellType = GcTextBoxCellType3
        Me.sprHis_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprHis_Sheet1.Columns.Get(2).Locked = True
        Me.sprHis_Sheet1.Columns.Get(2).Tag = "명칭"
        Me.sprHis_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_Sheet1.Columns.Get(2).Width = 180.0!
        GcTextBoxCellType4.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType4.ClearCollection = True
        GcTextBoxCellType4.Multiline = True
        GcTextBoxCellType4.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.sprHis_Sheet1.Columns.Get(3).CellType = GcTextBoxCellType4
        Me.sprHis_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_Sheet1.Columns.Get(3).Label = "결과"
        Me.sprHis_Sheet1.Columns.Get(3).Tag = "결과"
        Me.sprHis_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_Sheet1.Columns.Get(3).Width = 250.0!
        Me.sprHis_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprHis_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHis_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprHis_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprHis_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHis_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprHis_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 260)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(622, 2)
        Me.Splitter1.TabIndex = 14
        Me.Splitter1.TabStop = False
        '
        'sprReading
        '
        Me.sprReading.AccessibleDescription = "sprReading, Sheet1, Row 0, Column 0, "
        Me.sprReading.Dock = System.Windows.Forms.DockStyle.Top
        Me.sprReading.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprReading.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprReading.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprReading.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReading.Location = New System.Drawing.Point(0, 0)
        Me.sprReading.Name = "sprReading"
        Me.sprReading.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReading_Sheet1})
        Me.sprReading.Size = New System.Drawing.Size(622, 260)
        Me.sprReading.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprReading.TabIndex = 13
        Me.sprReading.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprReading.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprReading.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        '
        'sprReading_Sheet1
        '
        Me.sprReading_Sheet1.Reset()
        Me.sprReading_Sheet1.SheetName = "Sheet1"
        Me.sprReading_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReading_Sheet1.ColumnCount = 9
        Me.sprReading_Sheet1.RowCount = 1
        Me.sprReading_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprReading_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprReading_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprReading_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprReading_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprReading_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprReading_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "검사코드"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "검사명칭"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "용법"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Dup"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Readings"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "rtf"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "판독일자"
        Me.sprReading_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "판독시간"
        Me.sprReading_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprReading_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprReading_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CheckBoxCellType1.Picture.[False] = CType(resources.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed"), System.Drawing.Image)
        CheckBoxCellType1.Picture.[True] = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed"), System.Drawing.Image)
        Me.sprReading_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprReading_Sheet1.Columns.Get(0).Label = "C"
        Me.sprReading_Sheet1.Columns.Get(0).Locked = True
        Me.sprReading_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprReading_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprReading_Sheet1.Columns.Get(1).Label = "검사코드"
        Me.sprReading_Sheet1.Columns.Get(1).Locked = True
        Me.sprReading_Sheet1.Columns.Get(1).Tag = "검사코드"
        Me.sprReading_Sheet1.Columns.Get(2).Label = "검사명칭"
        Me.sprReading_Sheet1.Columns.Get(2).Locked = True
        Me.sprReading_Sheet1.Columns.Get(2).Tag = "검사명칭"
        Me.sprReading_Sheet1.Columns.Get(2).Width = 200.0!
        Me.sprReading_Sheet1.Columns.Get(3).Label = "용법"
        Me.sprReading_Sheet1.Columns.Get(3).Locked = True
        Me.sprReading_Sheet1.Columns.Get(3).Tag = "용법"
        Me.sprReading_Sheet1.Columns.Get(4).Label = "Dup"
        Me.sprReading_Sheet1.Columns.Get(4).Locked = True
        Me.sprReading_Sheet1.Columns.Get(4).Tag = "Dup"
        Me.sprReading_Sheet1.Columns.Get(5).Label = "Readings"
        Me.sprReading_Sheet1.Columns.Get(5).Locked = True
        Me.sprReading_Sheet1.Columns.Get(5).Tag = "Readings"
        Me.sprReading_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprReading_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprReading_Sheet1.Columns.Get(6).Label = "rtf"
        Me.sprReading_Sheet1.Columns.Get(6).Locked = True
        Me.sprReading_Sheet1.Columns.Get(6).Tag = "rtf"
        Me.sprReading_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReading_Sheet1.Columns.Get(7).CellType = TextCellType1
        Me.sprReading_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprReading_Sheet1.Columns.Get(7).Label = "판독일자"
        Me.sprReading_Sheet1.Columns.Get(7).Locked = True
        Me.sprReading_Sheet1.Columns.Get(7).Tag = "판독일자"
        Me.sprReading_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReading_Sheet1.Columns.Get(7).Width = 89.0!
        Me.sprReading_Sheet1.Columns.Get(8).CellType = TextCellType2
        Me.sprReading_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprReading_Sheet1.Columns.Get(8).Label = "판독시간"
        Me.sprReading_Sheet1.Columns.Get(8).Locked = True
        Me.sprReading_Sheet1.Columns.Get(8).Tag = "판독시간"
        Me.sprReading_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReading_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.DefaultStyle.Locked = False
        Me.sprReading_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprReading_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprReading_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprReading_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprReading_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprReading_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprReading_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprReading_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprReading_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprReading_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprReading_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprReading_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprReading_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprReading_Sheet1.SheetCornerStyle.Locked = False
        Me.sprReading_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprReading_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprReading_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.tab_main)
        Me.PanelEx4.Controls.Add(Me.Bar1)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(622, 99)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(509, 580)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 17
        Me.PanelEx4.Text = "PanelEx4"
        '
        'tab_main
        '
        '
        '
        '
        Me.tab_main.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tab_main.ControlBox.MenuBox.Name = ""
        Me.tab_main.ControlBox.Name = ""
        Me.tab_main.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_main.ControlBox.MenuBox, Me.tab_main.ControlBox.CloseBox})
        Me.tab_main.ControlBox.Visible = False
        Me.tab_main.Controls.Add(Me.SuperTabControlPanel1)
        Me.tab_main.Controls.Add(Me.SuperTabControlPanel2)
        Me.tab_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab_main.Location = New System.Drawing.Point(0, 29)
        Me.tab_main.Name = "tab_main"
        Me.tab_main.ReorderTabsEnabled = True
        Me.tab_main.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tab_main.SelectedTabIndex = 0
        Me.tab_main.Size = New System.Drawing.Size(509, 551)
        Me.tab_main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab_main.TabIndex = 11
        Me.tab_main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_Reading0, Me.tab_Reading1})
        Me.tab_main.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.PanelEx5)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(509, 523)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tab_Reading1
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.txt_Reading)
        Me.PanelEx5.Controls.Add(Me.PanelEx6)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(509, 523)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 11
        Me.PanelEx5.Text = "PanelEx5"
        '
        'txt_Reading
        '
        '
        '
        '
        Me.txt_Reading.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Reading.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Reading.ContextMenuStrip = Me.mnuRightClick
        Me.txt_Reading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Reading.Location = New System.Drawing.Point(0, 28)
        Me.txt_Reading.Name = "txt_Reading"
        Me.txt_Reading.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\f" &
            "nil\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.19041}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_Reading.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txt_Reading.Size = New System.Drawing.Size(509, 495)
        Me.txt_Reading.TabIndex = 9
        '
        'mnuRightClick
        '
        Me.mnuRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCancel, Me.ToolStripSeparator1, Me.CutMenuItem, Me.mnuCopy, Me.mnuPaste, Me.mnuDel})
        Me.mnuRightClick.Name = "mnuRightClick"
        Me.mnuRightClick.Size = New System.Drawing.Size(190, 120)
        Me.mnuRightClick.Text = "메뉴"
        '
        'mnuCancel
        '
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.Size = New System.Drawing.Size(189, 22)
        Me.mnuCancel.Text = "실행취소(&U)    Ctrl+Z"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Name = "CutMenuItem"
        Me.CutMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CutMenuItem.Text = "잘라내기(&T)    Ctrl+X"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(189, 22)
        Me.mnuCopy.Text = "복사(&C)          Ctrl+C"
        '
        'mnuPaste
        '
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(189, 22)
        Me.mnuPaste.Text = "붙여넣기(&P)    Ctrl+V"
        '
        'mnuDel
        '
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(189, 22)
        Me.mnuDel.Text = "삭제(&D)          Del"
        '
        'PanelEx6
        '
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx6.Controls.Add(Me.lblYsMyung)
        Me.PanelEx6.Controls.Add(Me.btn_sCancel)
        Me.PanelEx6.Controls.Add(Me.btn_sDelet)
        Me.PanelEx6.Controls.Add(Me.btn_sOK)
        Me.PanelEx6.Controls.Add(Me.btn_sSoSave)
        Me.PanelEx6.Controls.Add(Me.btn_sSoResult)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx6.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(509, 28)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 0
        '
        'lblYsMyung
        '
        Me.lblYsMyung.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblYsMyung.Border.Class = "TextBoxBorder"
        Me.lblYsMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblYsMyung.Location = New System.Drawing.Point(159, 3)
        Me.lblYsMyung.Name = "lblYsMyung"
        Me.lblYsMyung.PreventEnterBeep = True
        Me.lblYsMyung.ReadOnly = True
        Me.lblYsMyung.Size = New System.Drawing.Size(198, 21)
        Me.lblYsMyung.TabIndex = 1
        '
        'btn_sCancel
        '
        Me.btn_sCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_sCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_sCancel.Location = New System.Drawing.Point(457, 3)
        Me.btn_sCancel.Name = "btn_sCancel"
        Me.btn_sCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_sCancel.Size = New System.Drawing.Size(45, 21)
        Me.btn_sCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_sCancel.TabIndex = 0
        Me.btn_sCancel.Text = "취소"
        '
        'btn_sDelet
        '
        Me.btn_sDelet.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_sDelet.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_sDelet.Location = New System.Drawing.Point(410, 3)
        Me.btn_sDelet.Name = "btn_sDelet"
        Me.btn_sDelet.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_sDelet.Size = New System.Drawing.Size(45, 21)
        Me.btn_sDelet.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_sDelet.TabIndex = 0
        Me.btn_sDelet.Text = "지우기"
        '
        'btn_sOK
        '
        Me.btn_sOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_sOK.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_sOK.Location = New System.Drawing.Point(363, 3)
        Me.btn_sOK.Name = "btn_sOK"
        Me.btn_sOK.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_sOK.Size = New System.Drawing.Size(45, 21)
        Me.btn_sOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_sOK.TabIndex = 0
        Me.btn_sOK.Text = "확인"
        '
        'btn_sSoSave
        '
        Me.btn_sSoSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_sSoSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_sSoSave.Location = New System.Drawing.Point(80, 3)
        Me.btn_sSoSave.Name = "btn_sSoSave"
        Me.btn_sSoSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_sSoSave.Size = New System.Drawing.Size(75, 21)
        Me.btn_sSoSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_sSoSave.TabIndex = 0
        Me.btn_sSoSave.Text = "소견저장"
        '
        'btn_sSoResult
        '
        Me.btn_sSoResult.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_sSoResult.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_sSoResult.Location = New System.Drawing.Point(3, 3)
        Me.btn_sSoResult.Name = "btn_sSoResult"
        Me.btn_sSoResult.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_sSoResult.Size = New System.Drawing.Size(75, 21)
        Me.btn_sSoResult.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_sSoResult.TabIndex = 0
        Me.btn_sSoResult.Text = "소견조회"
        '
        'tab_Reading1
        '
        Me.tab_Reading1.AttachedControl = Me.SuperTabControlPanel2
        Me.tab_Reading1.GlobalItem = False
        Me.tab_Reading1.Name = "tab_Reading1"
        Me.tab_Reading1.Text = "판독입력"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.txt_Readings)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(509, 523)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tab_Reading0
        '
        'txt_Readings
        '
        '
        '
        '
        Me.txt_Readings.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Readings.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Readings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Readings.Location = New System.Drawing.Point(0, 0)
        Me.txt_Readings.Name = "txt_Readings"
        Me.txt_Readings.ReadOnly = True
        Me.txt_Readings.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\f" &
            "nil\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.19041}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_Readings.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txt_Readings.Size = New System.Drawing.Size(509, 523)
        Me.txt_Readings.TabIndex = 8
        '
        'tab_Reading0
        '
        Me.tab_Reading0.AttachedControl = Me.SuperTabControlPanel1
        Me.tab_Reading0.GlobalItem = False
        Me.tab_Reading0.Name = "tab_Reading0"
        Me.tab_Reading0.Text = "판독전체내용"
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.itemContainer2, Me.itemContainer3})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(509, 29)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 10
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'LabelItem1
        '
        Me.LabelItem1.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.LabelItem1.Name = "LabelItem1"
        '
        'itemContainer2
        '
        '
        '
        '
        Me.itemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer2.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.itemContainer2.Name = "itemContainer2"
        Me.itemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.com_Font, Me.com_FontSize})
        '
        '
        '
        Me.itemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'com_Font
        '
        Me.com_Font.ComboWidth = 96
        Me.com_Font.DropDownHeight = 106
        Me.com_Font.DropDownWidth = 242
        Me.com_Font.FontCombo = True
        Me.com_Font.ItemHeight = 18
        Me.com_Font.Name = "com_Font"
        '
        'com_FontSize
        '
        Me.com_FontSize.ComboWidth = 50
        Me.com_FontSize.DropDownHeight = 106
        Me.com_FontSize.ItemHeight = 18
        Me.com_FontSize.Items.AddRange(New Object() {Me.comboItem1, Me.comboItem2, Me.comboItem3, Me.comboItem4, Me.comboItem5, Me.comboItem6, Me.comboItem7, Me.comboItem8, Me.comboItem9})
        Me.com_FontSize.Name = "com_FontSize"
        '
        'comboItem1
        '
        Me.comboItem1.Text = "6"
        '
        'comboItem2
        '
        Me.comboItem2.Text = "7"
        '
        'comboItem3
        '
        Me.comboItem3.Text = "8"
        '
        'comboItem4
        '
        Me.comboItem4.Text = "9"
        '
        'comboItem5
        '
        Me.comboItem5.Text = "10"
        '
        'comboItem6
        '
        Me.comboItem6.Text = "11"
        '
        'comboItem7
        '
        Me.comboItem7.Text = "12"
        '
        'comboItem8
        '
        Me.comboItem8.Text = "13"
        '
        'comboItem9
        '
        Me.comboItem9.Text = "14"
        '
        'itemContainer3
        '
        '
        '
        '
        Me.itemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer3.BeginGroup = True
        Me.itemContainer3.Name = "itemContainer3"
        Me.itemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_FontBold, Me.btn_FontItalic, Me.btn_Underline, Me.btn_FontStrike, Me.btn_TextColor})
        '
        '
        '
        Me.itemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'btn_FontBold
        '
        Me.btn_FontBold.Image = CType(resources.GetObject("btn_FontBold.Image"), System.Drawing.Image)
        Me.btn_FontBold.Name = "btn_FontBold"
        Me.btn_FontBold.Text = "&Bold"
        '
        'btn_FontItalic
        '
        Me.btn_FontItalic.Image = CType(resources.GetObject("btn_FontItalic.Image"), System.Drawing.Image)
        Me.btn_FontItalic.Name = "btn_FontItalic"
        Me.btn_FontItalic.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlI)
        Me.btn_FontItalic.Text = "&Italic"
        '
        'btn_Underline
        '
        Me.btn_Underline.Image = CType(resources.GetObject("btn_Underline.Image"), System.Drawing.Image)
        Me.btn_Underline.Name = "btn_Underline"
        Me.btn_Underline.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlU)
        Me.btn_Underline.Text = "&Underline"
        '
        'btn_FontStrike
        '
        Me.btn_FontStrike.Image = CType(resources.GetObject("btn_FontStrike.Image"), System.Drawing.Image)
        Me.btn_FontStrike.Name = "btn_FontStrike"
        Me.btn_FontStrike.Text = "&Strike"
        '
        'btn_TextColor
        '
        Me.btn_TextColor.Image = CType(resources.GetObject("btn_TextColor.Image"), System.Drawing.Image)
        Me.btn_TextColor.Name = "btn_TextColor"
        Me.btn_TextColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.btn_TextColor.Text = "Text &Color"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "6"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "7"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "8"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "9"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "10"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "11"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "12"
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "13"
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "14"
        '
        'ctmsReading
        '
        Me.ctmsReading.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.판독취소})
        Me.ctmsReading.Name = "ctmsReading"
        Me.ctmsReading.Size = New System.Drawing.Size(123, 26)
        '
        '판독취소
        '
        Me.판독취소.Name = "판독취소"
        Me.판독취소.Size = New System.Drawing.Size(122, 22)
        Me.판독취소.Text = "판독취소"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnPrint.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(985, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btnPrint.Size = New System.Drawing.Size(70, 34)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF016)
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 135
        Me.btnPrint.Text = "출력"
        '
        'frmReading
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 679)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReading"
        Me.Text = "방사선판독입력"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.dtp_Rymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CymdDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.sprHis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHis_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReading_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.tab_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_main.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        Me.mnuRightClick.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsReading.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
