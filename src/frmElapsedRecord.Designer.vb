<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElapsedRecord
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmElapsedRecord))
        Me.Pnl_Menu = New DevComponents.DotNetBar.PanelEx()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_Delete = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Cancel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_Save = New DevComponents.DotNetBar.ButtonX()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_Code = New DevComponents.DotNetBar.ButtonX()
        Me.btn_symptom = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dt_Time = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_Ymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Pnl_List = New DevComponents.DotNetBar.PanelEx()
        Me.sgc_History = New DevComponents.DotNetBar.SuperGrid.SuperGridControl()
        Me.MC = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.Myung = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.PROGAUTO = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.PROGYMD = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.PROGTIME = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.LV = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.adt_CodeList = New DevComponents.AdvTree.AdvTree()
        Me.ColumnHeader1 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader2 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader3 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader4 = New DevComponents.AdvTree.ColumnHeader()
        Me.Node1 = New DevComponents.AdvTree.Node()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.adt_JinchalList = New DevComponents.AdvTree.AdvTree()
        Me.ColumnHeader5 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader6 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader7 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader8 = New DevComponents.AdvTree.ColumnHeader()
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.tab_Main = New DevComponents.DotNetBar.SuperTabStrip()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.GridCell9 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell10 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell11 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell12 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridPanel1 = New DevComponents.DotNetBar.SuperGrid.GridPanel()
        Me.GridColumn7 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn8 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridRow3 = New DevComponents.DotNetBar.SuperGrid.GridRow()
        Me.GridCell13 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell14 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.pnl_Document = New DevComponents.DotNetBar.PanelEx()
        Me.txt_Document = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.rtxtTemp = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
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
        Me.GridCell1 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell2 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell3 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell4 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridRow2 = New DevComponents.DotNetBar.SuperGrid.GridRow()
        Me.GridCell5 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell6 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell7 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.GridCell8 = New DevComponents.DotNetBar.SuperGrid.GridCell()
        Me.CommandFind = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFindNext = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandStatus = New DevComponents.DotNetBar.Command(Me.components)
        Me.mnuRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pnl_Menu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dt_Time, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_Ymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_List.SuspendLayout()
        CType(Me.adt_CodeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adt_JinchalList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Document.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar1.SuspendLayout()
        Me.mnuRightClick.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl_Menu
        '
        Me.Pnl_Menu.CanvasColor = System.Drawing.SystemColors.Control
        Me.Pnl_Menu.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Pnl_Menu.Controls.Add(Me.Panel2)
        Me.Pnl_Menu.Controls.Add(Me.Panel3)
        Me.Pnl_Menu.Controls.Add(Me.Panel1)
        Me.Pnl_Menu.DisabledBackColor = System.Drawing.Color.Empty
        Me.Pnl_Menu.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Menu.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Menu.Name = "Pnl_Menu"
        Me.Pnl_Menu.Size = New System.Drawing.Size(785, 33)
        Me.Pnl_Menu.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Pnl_Menu.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Pnl_Menu.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.Pnl_Menu.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Pnl_Menu.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Pnl_Menu.Style.GradientAngle = 90
        Me.Pnl_Menu.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn_Delete)
        Me.Panel2.Controls.Add(Me.btn_Cancel)
        Me.Panel2.Controls.Add(Me.btn_Save)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(476, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(309, 33)
        Me.Panel2.TabIndex = 10
        '
        'btn_Delete
        '
        Me.btn_Delete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Delete.Location = New System.Drawing.Point(191, 5)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(55, 23)
        Me.btn_Delete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Delete.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF014)
        Me.btn_Delete.SymbolColor = System.Drawing.Color.Crimson
        Me.btn_Delete.SymbolSize = 12.0!
        Me.btn_Delete.TabIndex = 6
        Me.btn_Delete.Text = "삭제"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Cancel.Location = New System.Drawing.Point(247, 5)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(55, 23)
        Me.btn_Cancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Cancel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF01E)
        Me.btn_Cancel.SymbolSize = 12.0!
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "취소"
        '
        'btn_Save
        '
        Me.btn_Save.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Save.Location = New System.Drawing.Point(135, 5)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(55, 23)
        Me.btn_Save.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Save.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
        Me.btn_Save.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btn_Save.SymbolSize = 12.0!
        Me.btn_Save.TabIndex = 7
        Me.btn_Save.Text = "저장"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btn_Code)
        Me.Panel3.Controls.Add(Me.btn_symptom)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(373, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(103, 33)
        Me.Panel3.TabIndex = 10
        '
        'btn_Code
        '
        Me.btn_Code.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Code.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Code.Location = New System.Drawing.Point(14, 3)
        Me.btn_Code.Name = "btn_Code"
        Me.btn_Code.Size = New System.Drawing.Size(35, 23)
        Me.btn_Code.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Code.TabIndex = 9
        Me.btn_Code.Text = "코드"
        '
        'btn_symptom
        '
        Me.btn_symptom.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_symptom.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_symptom.Location = New System.Drawing.Point(50, 3)
        Me.btn_symptom.Name = "btn_symptom"
        Me.btn_symptom.Size = New System.Drawing.Size(35, 23)
        Me.btn_symptom.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_symptom.TabIndex = 8
        Me.btn_symptom.Text = "증상"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dt_Time)
        Me.Panel1.Controls.Add(Me.dt_Ymd)
        Me.Panel1.Controls.Add(Me.LabelX1)
        Me.Panel1.Controls.Add(Me.chkAll)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(373, 33)
        Me.Panel1.TabIndex = 10
        '
        'dt_Time
        '
        '
        '
        '
        Me.dt_Time.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Time.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Time.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Time.ButtonDropDown.Visible = True
        Me.dt_Time.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.dt_Time.IsPopupCalendarOpen = False
        Me.dt_Time.Location = New System.Drawing.Point(185, 4)
        '
        '
        '
        Me.dt_Time.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Time.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Time.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemSeparator
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Time.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Time.MonthCalendar.DisplayMonth = New Date(2017, 11, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_Time.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Time.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Time.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Time.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Time.MonthCalendar.TodayButtonVisible = True
        Me.dt_Time.MonthCalendar.Visible = False
        Me.dt_Time.Name = "dt_Time"
        Me.dt_Time.Size = New System.Drawing.Size(115, 21)
        Me.dt_Time.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_Time.TabIndex = 3
        Me.dt_Time.Value = New Date(2017, 11, 20, 11, 33, 27, 0)
        '
        'dt_Ymd
        '
        '
        '
        '
        Me.dt_Ymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Ymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Ymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Ymd.ButtonDropDown.Visible = True
        Me.dt_Ymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_Ymd.IsPopupCalendarOpen = False
        Me.dt_Ymd.Location = New System.Drawing.Point(60, 4)
        '
        '
        '
        Me.dt_Ymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Ymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Ymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemSeparator
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Ymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Ymd.MonthCalendar.DisplayMonth = New Date(2017, 11, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_Ymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Ymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Ymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Ymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Ymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_Ymd.Name = "dt_Ymd"
        Me.dt_Ymd.Size = New System.Drawing.Size(121, 21)
        Me.dt_Ymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_Ymd.TabIndex = 0
        Me.dt_Ymd.Value = New Date(2017, 11, 20, 10, 21, 31, 0)
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(2, 5)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "기록일자"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAll.Location = New System.Drawing.Point(305, 4)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(76, 18)
        Me.chkAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAll.TabIndex = 4
        Me.chkAll.Text = "전체보기"
        '
        'Pnl_List
        '
        Me.Pnl_List.CanvasColor = System.Drawing.SystemColors.Control
        Me.Pnl_List.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Pnl_List.Controls.Add(Me.sgc_History)
        Me.Pnl_List.Controls.Add(Me.adt_CodeList)
        Me.Pnl_List.Controls.Add(Me.adt_JinchalList)
        Me.Pnl_List.Controls.Add(Me.tab_Main)
        Me.Pnl_List.DisabledBackColor = System.Drawing.Color.Empty
        Me.Pnl_List.Dock = System.Windows.Forms.DockStyle.Left
        Me.Pnl_List.Location = New System.Drawing.Point(0, 33)
        Me.Pnl_List.Name = "Pnl_List"
        Me.Pnl_List.Size = New System.Drawing.Size(323, 459)
        Me.Pnl_List.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Pnl_List.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Pnl_List.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.Pnl_List.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Pnl_List.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Pnl_List.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Pnl_List.Style.GradientAngle = 90
        Me.Pnl_List.TabIndex = 4
        Me.Pnl_List.Text = "PanelEx2"
        '
        'sgc_History
        '
        Me.sgc_History.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgc_History.FilterExprColors.SysFunction = System.Drawing.Color.DarkRed
        '
        '
        '
        Me.sgc_History.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.sgc_History.Location = New System.Drawing.Point(0, 28)
        Me.sgc_History.Name = "sgc_History"
        '
        '
        '
        Me.sgc_History.PrimaryGrid.ColumnHeader.Visible = False
        Me.sgc_History.PrimaryGrid.Columns.Add(Me.MC)
        Me.sgc_History.PrimaryGrid.Columns.Add(Me.Myung)
        Me.sgc_History.PrimaryGrid.Columns.Add(Me.PROGAUTO)
        Me.sgc_History.PrimaryGrid.Columns.Add(Me.PROGYMD)
        Me.sgc_History.PrimaryGrid.Columns.Add(Me.PROGTIME)
        Me.sgc_History.PrimaryGrid.Columns.Add(Me.LV)
        Me.sgc_History.PrimaryGrid.DefaultRowHeight = 0
        Me.sgc_History.PrimaryGrid.GridLines = DevComponents.DotNetBar.SuperGrid.GridLines.None
        Me.sgc_History.PrimaryGrid.ShowColumnHeader = False
        Me.sgc_History.PrimaryGrid.ShowRowHeaders = False
        Me.sgc_History.PrimaryGrid.ShowTreeButtons = True
        Me.sgc_History.PrimaryGrid.ShowTreeLines = True
        Me.sgc_History.Size = New System.Drawing.Size(323, 431)
        Me.sgc_History.TabIndex = 6
        Me.sgc_History.Text = "SuperGridControl1"
        '
        'MC
        '
        Me.MC.Name = "MC"
        Me.MC.Width = 30
        '
        'Myung
        '
        Me.Myung.AutoSizeMode = DevComponents.DotNetBar.SuperGrid.ColumnAutoSizeMode.Fill
        Me.Myung.Name = "Myung"
        '
        'PROGAUTO
        '
        Me.PROGAUTO.Name = "PROGAUTO"
        Me.PROGAUTO.Visible = False
        '
        'PROGYMD
        '
        Me.PROGYMD.Name = "PROGYMD"
        Me.PROGYMD.Visible = False
        '
        'PROGTIME
        '
        Me.PROGTIME.Name = "PROGTIME"
        Me.PROGTIME.Visible = False
        '
        'LV
        '
        Me.LV.Name = "LV"
        Me.LV.Visible = False
        '
        'adt_CodeList
        '
        Me.adt_CodeList.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.adt_CodeList.BackColor = System.Drawing.SystemColors.Window
        Me.adt_CodeList.BackgroundStyle.Class = "TreeBorderKey"
        Me.adt_CodeList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.adt_CodeList.Columns.Add(Me.ColumnHeader1)
        Me.adt_CodeList.Columns.Add(Me.ColumnHeader2)
        Me.adt_CodeList.Columns.Add(Me.ColumnHeader3)
        Me.adt_CodeList.Columns.Add(Me.ColumnHeader4)
        Me.adt_CodeList.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.adt_CodeList.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.adt_CodeList.Location = New System.Drawing.Point(0, 28)
        Me.adt_CodeList.Name = "adt_CodeList"
        Me.adt_CodeList.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.Node1})
        Me.adt_CodeList.NodesConnector = Me.NodeConnector1
        Me.adt_CodeList.NodeStyle = Me.ElementStyle1
        Me.adt_CodeList.PathSeparator = ";"
        Me.adt_CodeList.Size = New System.Drawing.Size(323, 431)
        Me.adt_CodeList.Styles.Add(Me.ElementStyle1)
        Me.adt_CodeList.TabIndex = 0
        Me.adt_CodeList.Text = "AdvTree1"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Name = "ColumnHeader1"
        Me.ColumnHeader1.Text = "분류"
        Me.ColumnHeader1.Width.Absolute = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Name = "ColumnHeader2"
        Me.ColumnHeader2.Text = "코드"
        Me.ColumnHeader2.Width.Absolute = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Name = "ColumnHeader3"
        Me.ColumnHeader3.Text = "명칭"
        Me.ColumnHeader3.Width.Absolute = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Name = "ColumnHeader4"
        Me.ColumnHeader4.Text = "내용"
        Me.ColumnHeader4.Width.Absolute = 150
        '
        'Node1
        '
        Me.Node1.Expanded = True
        Me.Node1.Name = "Node1"
        Me.Node1.Text = "RichTextBoxEx1"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'adt_JinchalList
        '
        Me.adt_JinchalList.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.adt_JinchalList.BackColor = System.Drawing.SystemColors.Window
        Me.adt_JinchalList.BackgroundStyle.Class = "TreeBorderKey"
        Me.adt_JinchalList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.adt_JinchalList.Columns.Add(Me.ColumnHeader5)
        Me.adt_JinchalList.Columns.Add(Me.ColumnHeader6)
        Me.adt_JinchalList.Columns.Add(Me.ColumnHeader7)
        Me.adt_JinchalList.Columns.Add(Me.ColumnHeader8)
        Me.adt_JinchalList.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.adt_JinchalList.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.adt_JinchalList.Location = New System.Drawing.Point(0, 28)
        Me.adt_JinchalList.Name = "adt_JinchalList"
        Me.adt_JinchalList.NodesConnector = Me.NodeConnector2
        Me.adt_JinchalList.NodeStyle = Me.ElementStyle2
        Me.adt_JinchalList.PathSeparator = ";"
        Me.adt_JinchalList.Size = New System.Drawing.Size(323, 431)
        Me.adt_JinchalList.Styles.Add(Me.ElementStyle2)
        Me.adt_JinchalList.TabIndex = 1
        Me.adt_JinchalList.Text = "AdvTree2"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Name = "ColumnHeader5"
        Me.ColumnHeader5.Text = "분류"
        Me.ColumnHeader5.Width.Absolute = 30
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Name = "ColumnHeader6"
        Me.ColumnHeader6.Text = "코드"
        Me.ColumnHeader6.Width.Absolute = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Name = "ColumnHeader7"
        Me.ColumnHeader7.Text = "명칭"
        Me.ColumnHeader7.Width.Absolute = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Name = "ColumnHeader8"
        Me.ColumnHeader8.Text = "내용"
        Me.ColumnHeader8.Width.Absolute = 150
        '
        'NodeConnector2
        '
        Me.NodeConnector2.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle2
        '
        Me.ElementStyle2.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle2.Name = "ElementStyle2"
        Me.ElementStyle2.TextColor = System.Drawing.SystemColors.ControlText
        '
        'tab_Main
        '
        '
        '
        '
        Me.tab_Main.AutoSelectAttachedControl = False
        Me.tab_Main.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tab_Main.ContainerControlProcessDialogKey = True
        Me.tab_Main.ControlBox.CloseBox.Name = ""
        '
        '
        '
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
        Me.tab_Main.Size = New System.Drawing.Size(323, 28)
        Me.tab_Main.TabCloseButtonHot = Nothing
        Me.tab_Main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab_Main.TabIndex = 0
        Me.tab_Main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.SuperTabItem3})
        Me.tab_Main.Text = "SuperTabStrip1"
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "과거내역"
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "약속조회"
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "진료실약속조회"
        '
        'GridPanel1
        '
        Me.GridPanel1.Columns.Add(Me.GridColumn7)
        Me.GridPanel1.Columns.Add(Me.GridColumn8)
        Me.GridPanel1.Name = "GridPanel1"
        Me.GridPanel1.Rows.Add(Me.GridRow3)
        '
        'GridColumn7
        '
        Me.GridColumn7.Name = "Column1"
        '
        'GridColumn8
        '
        Me.GridColumn8.Name = "Column2"
        '
        'GridRow3
        '
        Me.GridRow3.Cells.Add(Me.GridCell13)
        Me.GridRow3.Cells.Add(Me.GridCell14)
        '
        'pnl_Document
        '
        Me.pnl_Document.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Document.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_Document.Controls.Add(Me.txt_Document)
        Me.pnl_Document.Controls.Add(Me.Bar1)
        Me.pnl_Document.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Document.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Document.Location = New System.Drawing.Point(323, 33)
        Me.pnl_Document.Name = "pnl_Document"
        Me.pnl_Document.Size = New System.Drawing.Size(462, 459)
        Me.pnl_Document.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Document.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnl_Document.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnl_Document.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnl_Document.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Document.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Document.Style.GradientAngle = 90
        Me.pnl_Document.TabIndex = 8
        Me.pnl_Document.Text = "PanelEx3"
        '
        'txt_Document
        '
        '
        '
        '
        Me.txt_Document.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Document.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Document.ContextMenuStrip = Me.mnuRightClick
        Me.txt_Document.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Document.Location = New System.Drawing.Point(0, 29)
        Me.txt_Document.Name = "txt_Document"
        Me.txt_Document.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset129" &
    " \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\lang1042\f0\fs18\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_Document.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txt_Document.Size = New System.Drawing.Size(462, 430)
        Me.txt_Document.TabIndex = 8
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Controls.Add(Me.rtxtTemp)
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.itemContainer2, Me.itemContainer3})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(462, 29)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 9
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'rtxtTemp
        '
        '
        '
        '
        Me.rtxtTemp.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.rtxtTemp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rtxtTemp.Location = New System.Drawing.Point(403, 2)
        Me.rtxtTemp.Name = "rtxtTemp"
        Me.rtxtTemp.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset129" &
    " \'b8\'bc\'c0\'ba \'b0\'ed\'b5\'f1;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\lang1042\f0\fs18\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rtxtTemp.Size = New System.Drawing.Size(193, 23)
        Me.rtxtTemp.TabIndex = 10000
        Me.rtxtTemp.Visible = False
        '
        'itemContainer2
        '
        Me.itemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer2.Name = "itemContainer2"
        Me.itemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.com_Font, Me.com_FontSize})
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
        Me.itemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer3.BeginGroup = True
        Me.itemContainer3.Name = "itemContainer3"
        Me.itemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_FontBold, Me.btn_FontItalic, Me.btn_Underline, Me.btn_FontStrike, Me.btn_TextColor})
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
        'GridRow2
        '
        Me.GridRow2.Cells.Add(Me.GridCell5)
        Me.GridRow2.Cells.Add(Me.GridCell6)
        Me.GridRow2.Cells.Add(Me.GridCell7)
        Me.GridRow2.Cells.Add(Me.GridCell8)
        '
        'CommandFind
        '
        Me.CommandFind.Name = "CommandFind"
        '
        'CommandFindNext
        '
        Me.CommandFindNext.Name = "CommandFindNext"
        '
        'CommandStatus
        '
        Me.CommandStatus.Name = "CommandStatus"
        '
        'mnuRightClick
        '
        Me.mnuRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCancel, Me.ToolStripSeparator1, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuDel})
        Me.mnuRightClick.Name = "mnuRightClick"
        Me.mnuRightClick.Size = New System.Drawing.Size(190, 142)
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
        'mnuCut
        '
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(189, 22)
        Me.mnuCut.Text = "잘라내기(&T)    Ctrl+X"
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
        'frmElapsedRecord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 492)
        Me.Controls.Add(Me.pnl_Document)
        Me.Controls.Add(Me.Pnl_List)
        Me.Controls.Add(Me.Pnl_Menu)
        Me.Name = "frmElapsedRecord"
        Me.Text = "경과기록"
        Me.Pnl_Menu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dt_Time, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_Ymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_List.ResumeLayout(False)
        CType(Me.adt_CodeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adt_JinchalList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Document.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar1.ResumeLayout(False)
        Me.mnuRightClick.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pnl_Menu As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Pnl_List As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl_Document As DevComponents.DotNetBar.PanelEx
    Friend WithEvents dt_Ymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dt_Time As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents GridCell9 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell10 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell11 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell12 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridPanel1 As DevComponents.DotNetBar.SuperGrid.GridPanel
    Friend WithEvents GridColumn7 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn8 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridRow3 As DevComponents.DotNetBar.SuperGrid.GridRow
    Friend WithEvents GridCell13 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell14 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell1 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell2 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell3 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell4 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridRow2 As DevComponents.DotNetBar.SuperGrid.GridRow
    Friend WithEvents GridCell5 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell6 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell7 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents GridCell8 As DevComponents.DotNetBar.SuperGrid.GridCell
    Friend WithEvents chkAll As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents txt_Document As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Private WithEvents itemContainer2 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents com_Font As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents com_FontSize As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents comboItem1 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem2 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem3 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem4 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem5 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem6 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem7 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem8 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem9 As DevComponents.Editors.ComboItem
    Private WithEvents itemContainer3 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents btn_FontBold As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_FontItalic As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_Underline As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_FontStrike As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_TextColor As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents CommandFind As DevComponents.DotNetBar.Command
    Private WithEvents CommandFindNext As DevComponents.DotNetBar.Command
    Public WithEvents CommandStatus As DevComponents.DotNetBar.Command
    Friend WithEvents adt_CodeList As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ColumnHeader1 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader2 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader3 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader4 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents adt_JinchalList As DevComponents.AdvTree.AdvTree
    Friend WithEvents ColumnHeader5 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader6 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader7 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader8 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents NodeConnector2 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents tab_Main As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents sgc_History As DevComponents.DotNetBar.SuperGrid.SuperGridControl
    Friend WithEvents MC As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents Myung As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents PROGAUTO As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents PROGYMD As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents PROGTIME As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents LV As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents btn_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Delete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Save As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_symptom As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Code As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Node1 As DevComponents.AdvTree.Node
    Friend WithEvents rtxtTemp As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents mnuRightClick As ContextMenuStrip
    Friend WithEvents mnuCancel As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuCut As ToolStripMenuItem
    Friend WithEvents mnuCopy As ToolStripMenuItem
    Friend WithEvents mnuPaste As ToolStripMenuItem
    Friend WithEvents mnuDel As ToolStripMenuItem
End Class
