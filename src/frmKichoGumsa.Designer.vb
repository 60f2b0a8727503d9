<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKichoGumsa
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
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKichoGumsa))
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.chkGraphDev = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnLocation = New DevComponents.DotNetBar.ButtonX()
        Me.pnlGraph = New System.Windows.Forms.Panel()
        Me.chkL = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkK = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkJ = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkG = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkF = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkD = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkH = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkC = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lab_Chojae = New DevComponents.DotNetBar.LabelX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.chkGraph = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.sprKC = New FarPoint.Win.Spread.FpSpread()
        Me.sprKC_기초검사 = New FarPoint.Win.Spread.SheetView()
        Me.pnlGraphNew = New DevExpress.XtraEditors.PanelControl()
        Me.pnlTop.SuspendLayout()
        Me.pnlGraph.SuspendLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKC_기초검사, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlGraphNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.chkGraphDev)
        Me.pnlTop.Controls.Add(Me.btnLocation)
        Me.pnlTop.Controls.Add(Me.pnlGraph)
        Me.pnlTop.Controls.Add(Me.dtpEymd)
        Me.pnlTop.Controls.Add(Me.dtpSymd)
        Me.pnlTop.Controls.Add(Me.lab_Chojae)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Controls.Add(Me.btnPrint)
        Me.pnlTop.Controls.Add(Me.btnSearch)
        Me.pnlTop.Controls.Add(Me.chkGraph)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1064, 41)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 0
        '
        'chkGraphDev
        '
        Me.chkGraphDev.AutoSize = True
        '
        '
        '
        Me.chkGraphDev.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkGraphDev.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkGraphDev.Location = New System.Drawing.Point(331, 10)
        Me.chkGraphDev.Name = "chkGraphDev"
        Me.chkGraphDev.Size = New System.Drawing.Size(67, 19)
        Me.chkGraphDev.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkGraphDev.TabIndex = 124
        Me.chkGraphDev.Text = "그래프"
        Me.chkGraphDev.TextColor = System.Drawing.Color.Blue
        '
        'btnLocation
        '
        Me.btnLocation.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLocation.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLocation.Location = New System.Drawing.Point(759, 4)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnLocation.Size = New System.Drawing.Size(83, 33)
        Me.btnLocation.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLocation.Symbol = ChrW(&HF047)
        Me.btnLocation.SymbolSize = 12.0!
        Me.btnLocation.TabIndex = 123
        Me.btnLocation.Text = "화면위치저장"
        '
        'pnlGraph
        '
        Me.pnlGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGraph.Controls.Add(Me.chkL)
        Me.pnlGraph.Controls.Add(Me.chkK)
        Me.pnlGraph.Controls.Add(Me.chkJ)
        Me.pnlGraph.Controls.Add(Me.chkI)
        Me.pnlGraph.Controls.Add(Me.chkG)
        Me.pnlGraph.Controls.Add(Me.chkF)
        Me.pnlGraph.Controls.Add(Me.chkE)
        Me.pnlGraph.Controls.Add(Me.chkD)
        Me.pnlGraph.Controls.Add(Me.chkH)
        Me.pnlGraph.Controls.Add(Me.chkC)
        Me.pnlGraph.Location = New System.Drawing.Point(404, 4)
        Me.pnlGraph.Name = "pnlGraph"
        Me.pnlGraph.Size = New System.Drawing.Size(349, 34)
        Me.pnlGraph.TabIndex = 122
        '
        'chkL
        '
        Me.chkL.AutoSize = True
        '
        '
        '
        Me.chkL.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkL.Location = New System.Drawing.Point(283, 17)
        Me.chkL.Name = "chkL"
        Me.chkL.Size = New System.Drawing.Size(33, 16)
        Me.chkL.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkL.TabIndex = 11
        Me.chkL.Tag = "kc10"
        Me.chkL.Text = "L"
        '
        'chkK
        '
        Me.chkK.AutoSize = True
        '
        '
        '
        Me.chkK.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkK.Location = New System.Drawing.Point(213, 17)
        Me.chkK.Name = "chkK"
        Me.chkK.Size = New System.Drawing.Size(34, 16)
        Me.chkK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkK.TabIndex = 10
        Me.chkK.Tag = "kc9"
        Me.chkK.Text = "K"
        '
        'chkJ
        '
        Me.chkJ.AutoSize = True
        '
        '
        '
        Me.chkJ.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkJ.Location = New System.Drawing.Point(143, 17)
        Me.chkJ.Name = "chkJ"
        Me.chkJ.Size = New System.Drawing.Size(33, 16)
        Me.chkJ.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkJ.TabIndex = 9
        Me.chkJ.Tag = "kc8"
        Me.chkJ.Text = "J"
        '
        'chkI
        '
        Me.chkI.AutoSize = True
        '
        '
        '
        Me.chkI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkI.Location = New System.Drawing.Point(73, 17)
        Me.chkI.Name = "chkI"
        Me.chkI.Size = New System.Drawing.Size(30, 16)
        Me.chkI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkI.TabIndex = 8
        Me.chkI.Tag = "kc7"
        Me.chkI.Text = "I"
        '
        'chkG
        '
        Me.chkG.AutoSize = True
        '
        '
        '
        Me.chkG.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkG.Location = New System.Drawing.Point(283, -1)
        Me.chkG.Name = "chkG"
        Me.chkG.Size = New System.Drawing.Size(36, 16)
        Me.chkG.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkG.TabIndex = 7
        Me.chkG.Tag = "kc5"
        Me.chkG.Text = "G"
        '
        'chkF
        '
        Me.chkF.AutoSize = True
        '
        '
        '
        Me.chkF.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkF.Location = New System.Drawing.Point(213, -1)
        Me.chkF.Name = "chkF"
        Me.chkF.Size = New System.Drawing.Size(34, 16)
        Me.chkF.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkF.TabIndex = 6
        Me.chkF.Tag = "kc4"
        Me.chkF.Text = "F"
        '
        'chkE
        '
        Me.chkE.AutoSize = True
        '
        '
        '
        Me.chkE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkE.Location = New System.Drawing.Point(143, -1)
        Me.chkE.Name = "chkE"
        Me.chkE.Size = New System.Drawing.Size(34, 16)
        Me.chkE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkE.TabIndex = 5
        Me.chkE.Tag = "kc3"
        Me.chkE.Text = "E"
        '
        'chkD
        '
        Me.chkD.AutoSize = True
        '
        '
        '
        Me.chkD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkD.Location = New System.Drawing.Point(73, -1)
        Me.chkD.Name = "chkD"
        Me.chkD.Size = New System.Drawing.Size(35, 16)
        Me.chkD.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkD.TabIndex = 4
        Me.chkD.Tag = "kc2"
        Me.chkD.Text = "D"
        '
        'chkH
        '
        Me.chkH.AutoSize = True
        '
        '
        '
        Me.chkH.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkH.Location = New System.Drawing.Point(3, 17)
        Me.chkH.Name = "chkH"
        Me.chkH.Size = New System.Drawing.Size(36, 16)
        Me.chkH.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkH.TabIndex = 3
        Me.chkH.Tag = "kc6"
        Me.chkH.Text = "H"
        '
        'chkC
        '
        Me.chkC.AutoSize = True
        '
        '
        '
        Me.chkC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkC.Location = New System.Drawing.Point(3, -1)
        Me.chkC.Name = "chkC"
        Me.chkC.Size = New System.Drawing.Size(35, 16)
        Me.chkC.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkC.TabIndex = 2
        Me.chkC.Tag = "kc1"
        Me.chkC.Text = "C"
        '
        'dtpEymd
        '
        '
        '
        '
        Me.dtpEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEymd.ButtonDropDown.Visible = True
        Me.dtpEymd.IsPopupCalendarOpen = False
        Me.dtpEymd.Location = New System.Drawing.Point(211, 10)
        '
        '
        '
        '
        '
        '
        Me.dtpEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(114, 21)
        Me.dtpEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEymd.TabIndex = 121
        Me.dtpEymd.Value = New Date(2018, 1, 24, 11, 50, 39, 0)
        '
        'dtpSymd
        '
        '
        '
        '
        Me.dtpSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSymd.ButtonDropDown.Visible = True
        Me.dtpSymd.IsPopupCalendarOpen = False
        Me.dtpSymd.Location = New System.Drawing.Point(91, 10)
        '
        '
        '
        '
        '
        '
        Me.dtpSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(114, 21)
        Me.dtpSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSymd.TabIndex = 121
        Me.dtpSymd.Value = New Date(2018, 1, 24, 11, 50, 39, 0)
        '
        'lab_Chojae
        '
        Me.lab_Chojae.AutoSize = True
        Me.lab_Chojae.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lab_Chojae.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Chojae.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Chojae.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_Chojae.Location = New System.Drawing.Point(6, 11)
        Me.lab_Chojae.Name = "lab_Chojae"
        Me.lab_Chojae.Size = New System.Drawing.Size(79, 18)
        Me.lab_Chojae.Symbol = ChrW(&HF0DA)
        Me.lab_Chojae.SymbolSize = 10.0!
        Me.lab_Chojae.TabIndex = 120
        Me.lab_Chojae.Text = "조회기간"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(992, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(69, 33)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 12.0!
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "종료"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(920, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(69, 33)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.Symbol = ChrW(&HF02F)
        Me.btnPrint.SymbolSize = 12.0!
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "출력"
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSearch.Location = New System.Drawing.Point(848, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSearch.Size = New System.Drawing.Size(69, 33)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch.Symbol = ChrW(&HF002)
        Me.btnSearch.SymbolSize = 12.0!
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "조회"
        '
        'chkGraph
        '
        Me.chkGraph.AutoSize = True
        '
        '
        '
        Me.chkGraph.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkGraph.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkGraph.Location = New System.Drawing.Point(171, 0)
        Me.chkGraph.Name = "chkGraph"
        Me.chkGraph.Size = New System.Drawing.Size(132, 19)
        Me.chkGraph.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkGraph.TabIndex = 1
        Me.chkGraph.Text = "그래프(스프레드)"
        Me.chkGraph.TextColor = System.Drawing.Color.Blue
        Me.chkGraph.Visible = False
        '
        'sprKC
        '
        Me.sprKC.AccessibleDescription = "sprKC, Sheet1, Row 0, Column 0, 2018-08-06"
        Me.sprKC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprKC.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprKC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprKC.EditModeReplace = True
        Me.sprKC.Location = New System.Drawing.Point(0, 41)
        Me.sprKC.Name = "sprKC"
        Me.sprKC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKC_기초검사})
        Me.sprKC.Size = New System.Drawing.Size(1064, 630)
        Me.sprKC.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprKC.TabIndex = 13
        Me.sprKC.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Never
        Me.sprKC.TabStripInsertTab = False
        Me.sprKC.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Never
        Me.sprKC.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprKC_기초검사
        '
        Me.sprKC_기초검사.Reset()
        Me.sprKC_기초검사.SheetName = "기초검사"
        '  ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprKC_기초검사.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprKC_기초검사.ColumnCount = 13
        Me.sprKC_기초검사.RowCount = 0
        Me.sprKC_기초검사.ActiveColumnIndex = -1
        Me.sprKC_기초검사.ActiveRowIndex = -1
        Me.sprKC_기초검사.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprKC_기초검사.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.Locked = False
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.ColumnHeader.Cells.Get(0, 0).Value = "검사일자"
        Me.sprKC_기초검사.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprKC_기초검사.ColumnHeader.Cells.Get(0, 12).Value = "UserName"
        Me.sprKC_기초검사.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.Locked = False
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2024, 11, 12, 20, 23, 31, 0)
        Me.sprKC_기초검사.Columns.Get(0).CellType = DateTimeCellType1
        Me.sprKC_기초검사.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(0).Label = "검사일자"
        Me.sprKC_기초검사.Columns.Get(0).Tag = "검사일자"
        Me.sprKC_기초검사.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(0).Width = 70.0!
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2024, 11, 12, 20, 24, 1, 0)
        DateTimeCellType2.UserDefinedFormat = "HH:mm"
        Me.sprKC_기초검사.Columns.Get(1).CellType = DateTimeCellType2
        Me.sprKC_기초검사.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(1).Label = "시간"
        Me.sprKC_기초검사.Columns.Get(1).Tag = "시간"
        Me.sprKC_기초검사.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(2).Tag = "kc1"
        Me.sprKC_기초검사.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(2).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(3).Tag = "kc2"
        Me.sprKC_기초검사.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(3).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(4).Tag = "kc3"
        Me.sprKC_기초검사.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(4).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(5).Tag = "kc4"
        Me.sprKC_기초검사.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(5).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(6).Tag = "kc5"
        Me.sprKC_기초검사.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(6).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(7).Tag = "kc6"
        Me.sprKC_기초검사.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(7).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(8).Tag = "kc7"
        Me.sprKC_기초검사.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(8).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(9).Tag = "kc8"
        Me.sprKC_기초검사.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(9).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(10).Tag = "kc9"
        Me.sprKC_기초검사.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(10).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(11).Tag = "kc10"
        Me.sprKC_기초검사.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(11).Width = 80.0!
        Me.sprKC_기초검사.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(12).Label = "UserName"
        Me.sprKC_기초검사.Columns.Get(12).Locked = True
        Me.sprKC_기초검사.Columns.Get(12).Tag = "UserName"
        Me.sprKC_기초검사.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprKC_기초검사.Columns.Get(12).Width = 80.0!
        Me.sprKC_기초검사.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.DefaultStyle.Locked = False
        Me.sprKC_기초검사.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprKC_기초검사.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.FilterBar.DefaultStyle.Locked = False
        Me.sprKC_기초검사.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprKC_기초검사.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.FilterBarHeaderStyle.Locked = False
        Me.sprKC_기초검사.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprKC_기초검사.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.Protect = True
        Me.sprKC_기초검사.RowHeader.Columns.Default.Resizable = False
        Me.sprKC_기초검사.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.RowHeader.DefaultStyle.Locked = False
        Me.sprKC_기초검사.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprKC_기초검사.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprKC_기초검사.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKC_기초검사.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKC_기초검사.SheetCornerStyle.Locked = False
        Me.sprKC_기초검사.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprKC_기초검사.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKC_기초검사.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        '  ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprKC_기초검사.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlGraphNew
        '
        Me.pnlGraphNew.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlGraphNew.Appearance.Options.UseBackColor = True
        Me.pnlGraphNew.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlGraphNew.Location = New System.Drawing.Point(815, 121)
        Me.pnlGraphNew.Name = "pnlGraphNew"
        Me.pnlGraphNew.Size = New System.Drawing.Size(200, 100)
        Me.pnlGraphNew.TabIndex = 17
        Me.pnlGraphNew.Visible = False
        '
        'frmKichoGumsa
        '
        Me.AccessibleName = "ComPublic.KichoGumsa"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1064, 671)
        Me.Controls.Add(Me.pnlGraphNew)
        Me.Controls.Add(Me.sprKC)
        Me.Controls.Add(Me.pnlTop)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmKichoGumsa"
        Me.Text = "기초검사"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlGraph.ResumeLayout(False)
        Me.pnlGraph.PerformLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKC_기초검사, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlGraphNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents chkGraph As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtpSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lab_Chojae As DevComponents.DotNetBar.LabelX
    Public WithEvents sprKC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprKC_기초검사 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlGraph As System.Windows.Forms.Panel
    Friend WithEvents chkL As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkK As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkJ As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkI As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkG As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkF As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkD As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkH As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkC As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnLocation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkGraphDev As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlGraphNew As DevExpress.XtraEditors.PanelControl
End Class
