Partial Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용합니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNurseRecords))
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
        Dim IM3 As FarPoint.Win.Spread.InputMap
        Dim IM4 As FarPoint.Win.Spread.InputMap
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlSetting1 = New System.Windows.Forms.Panel()
        Me.sprNurseRecord = New FarPoint.Win.Spread.FpSpread()
        Me.sprNurseRecord_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprNurseRecord_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop = New DevExpress.Utils.Layout.StackPanel()
        Me.lblFixTime = New System.Windows.Forms.Label()
        Me.dtiFixHm = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.tabSubMenu = New DevComponents.DotNetBar.SuperTabStrip()
        Me.tabiDay = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabiHistory = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnWeHistory = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIbHistory = New DevComponents.DotNetBar.ButtonItem()
        Me.cmbWriter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.mnubNurseMenu = New DevComponents.DotNetBar.ContextMenuBar()
        Me.mnuNurseMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAllDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCodeAdd = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCheck = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDisCheck = New DevComponents.DotNetBar.ButtonItem()
        Me.pnlSetting2 = New System.Windows.Forms.Panel()
        Me.sprNurseRecord1 = New FarPoint.Win.Spread.FpSpread(CType(23, FarPoint.Win.Spread.LegacyBehaviors))
        Me.sprNurseRecord1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlPastYmd = New System.Windows.Forms.Panel()
        Me.sprHisYmd1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprHisYmd1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mtxtPastYmd = New System.Windows.Forms.MaskedTextBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlDataSet1 = New DevComponents.DotNetBar.PanelEx()
        Me.sprNeyong1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprNeyong1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkFix = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtInfo1Ymd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtiTime1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optRepeat2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optRepeat1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkImportant1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSave1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave1Next = New DevComponents.DotNetBar.ButtonX()
        Me.btnWeHistory1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnCC = New DevComponents.DotNetBar.ButtonX()
        Me.ctms1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택반복1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.삭제1sep = New System.Windows.Forms.ToolStripSeparator()
        Me.선택시간삭제1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택일삭제1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.중요기록체크1sep = New System.Windows.Forms.ToolStripSeparator()
        Me.중요기록체크1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.중요기록체크취소1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택시간삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택일삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택반복 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택반복2 = New System.Windows.Forms.ToolStripMenuItem()
        IM3 = New FarPoint.Win.Spread.InputMap()
        IM4 = New FarPoint.Win.Spread.InputMap()
        Me.pnlSetting1.SuspendLayout()
        CType(Me.sprNurseRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNurseRecord_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNurseRecord_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.dtiFixHm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnubNurseMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSetting2.SuspendLayout()
        CType(Me.sprNurseRecord1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNurseRecord1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPastYmd.SuspendLayout()
        CType(Me.sprHisYmd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHisYmd1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDataSet1.SuspendLayout()
        CType(Me.sprNeyong1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNeyong1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dtiTime1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ctms1.SuspendLayout()
        Me.ctms.SuspendLayout()
        Me.ctms2.SuspendLayout()
        Me.SuspendLayout()
        'pnlSetting1
        Me.pnlSetting1.Controls.Add(Me.sprNurseRecord)
        Me.pnlSetting1.Controls.Add(Me.pnlTop)
        Me.pnlSetting1.Controls.Add(Me.tabSubMenu)
        Me.pnlSetting1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSetting1.Location = New System.Drawing.Point(0, 0)
        Me.pnlSetting1.Name = "pnlSetting1"
        Me.pnlSetting1.Size = New System.Drawing.Size(786, 301)
        Me.pnlSetting1.TabIndex = 1
        'sprNurseRecord
        Me.sprNurseRecord.AccessibleDescription = "sprNurseRecord, 과거내역, Row 0, Column 0"
        Me.sprNurseRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprNurseRecord.Location = New System.Drawing.Point(30, 25)
        Me.sprNurseRecord.Name = "sprNurseRecord"
        Me.sprNurseRecord.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNurseRecord_Sheet1, Me.sprNurseRecord_Sheet2})
        Me.sprNurseRecord.Size = New System.Drawing.Size(756, 276)
        Me.sprNurseRecord.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprNurseRecord.TabIndex = 92
        Me.sprNurseRecord.TabStrip.ButtonPolicy = CType(1, FarPoint.Win.Spread.TabStripButtonPolicy)
        Me.sprNurseRecord.TabStripInsertTab = False
        Me.sprNurseRecord.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprNurseRecord.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprNurseRecord.ActiveSheetIndex = 1
        'sprNurseRecord_Sheet1
        Me.sprNurseRecord_Sheet1.Reset()
        Me.sprNurseRecord_Sheet1.SheetName = "당일내역"
        ' Formulas and custom names must be stored with R1C1 reference style
        Me.sprNurseRecord_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNurseRecord_Sheet1.ColumnCount = 13
        Me.sprNurseRecord_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNurseRecord_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "시간"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "간호문제(진단)및 처치"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "간호활동"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "담당"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "User"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "중요"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "nsAuto"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "ntpsAuto"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "간호문제_tmp"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "간호활동_tmp"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "시간_tmp"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "담당_tmp"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "중요_tmp"
        Me.sprNurseRecord_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DateTimeCellType6.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateTimeFormat = CType(5, FarPoint.Win.Spread.CellType.DateTimeFormat)
        DateTimeCellType6.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType6.TimeDefault = New Date(2025, 4, 2, 13, 31, 56, 0)
        DateTimeCellType6.UserDefinedFormat = "HH:mm"
        Me.sprNurseRecord_Sheet1.Columns.Get(0).CellType = DateTimeCellType6
        Me.sprNurseRecord_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord_Sheet1.Columns.Get(0).Label = "시간"
        Me.sprNurseRecord_Sheet1.Columns.Get(0).Tag = "시간"
        Me.sprNurseRecord_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(0).Width = 51.0!
        TextCellType1.MaxLength = 99999
        TextCellType1.Multiline = True
        TextCellType1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType1.WordWrap = True
        Me.sprNurseRecord_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprNurseRecord_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(1).Label = "간호문제(진단)및 처치"
        Me.sprNurseRecord_Sheet1.Columns.Get(1).Tag = "간호문제"
        Me.sprNurseRecord_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(1).Width = 312.0!
        Me.sprNurseRecord_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType2.MaxLength = 99999
        TextCellType2.Multiline = True
        TextCellType2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType2.WordWrap = True
        Me.sprNurseRecord_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprNurseRecord_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(2).Label = "간호활동"
        Me.sprNurseRecord_Sheet1.Columns.Get(2).Tag = "간호활동"
        Me.sprNurseRecord_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(2).Width = 312.0!
        TextCellType3.MaxLength = 20
        Me.sprNurseRecord_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprNurseRecord_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(3).Label = "담당"
        Me.sprNurseRecord_Sheet1.Columns.Get(3).Tag = "담당"
        Me.sprNurseRecord_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(3).Width = 80.0!
        TextCellType4.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprNurseRecord_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(4).Label = "User"
        Me.sprNurseRecord_Sheet1.Columns.Get(4).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(4).Tag = "User"
        Me.sprNurseRecord_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(4).Width = 64.0!
        TextCellType5.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprNurseRecord_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(5).Label = "중요"
        Me.sprNurseRecord_Sheet1.Columns.Get(5).Tag = "중요"
        Me.sprNurseRecord_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(5).Width = 42.0!
        TextCellType6.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprNurseRecord_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(6).Label = "nsAuto"
        Me.sprNurseRecord_Sheet1.Columns.Get(6).Tag = "nsAuto"
        Me.sprNurseRecord_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType7.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprNurseRecord_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(7).Label = "ntpsAuto"
        Me.sprNurseRecord_Sheet1.Columns.Get(7).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(7).Tag = "ntpsAuto"
        Me.sprNurseRecord_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(7).Visible = False
        TextCellType8.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprNurseRecord_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(8).Label = "간호문제_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(8).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(8).Tag = "간호문제_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(8).Visible = False
        Me.sprNurseRecord_Sheet1.Columns.Get(8).Width = 122.0!
        TextCellType9.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprNurseRecord_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(9).Label = "간호활동_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(9).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(9).Tag = "간호활동_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(9).Visible = False
        Me.sprNurseRecord_Sheet1.Columns.Get(9).Width = 152.0!
        TextCellType10.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.sprNurseRecord_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(10).Label = "시간_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(10).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(10).Tag = "시간_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(10).Visible = False
        TextCellType11.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.sprNurseRecord_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(11).Label = "담당_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(11).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(11).Tag = "담당_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(11).Visible = False
        TextCellType12.ReadOnly = True
        Me.sprNurseRecord_Sheet1.Columns.Get(12).CellType = TextCellType12
        Me.sprNurseRecord_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet1.Columns.Get(12).Label = "중요_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(12).Locked = True
        Me.sprNurseRecord_Sheet1.Columns.Get(12).Tag = "중요_tmp"
        Me.sprNurseRecord_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet1.Columns.Get(12).Visible = False
        Me.sprNurseRecord_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNurseRecord_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.Protect = True
        Me.sprNurseRecord_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprNurseRecord_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.Locked = False
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'sprNurseRecord_Sheet2
        Me.sprNurseRecord_Sheet2.Reset()
        Me.sprNurseRecord_Sheet2.SheetName = "과거내역"
        ' Formulas and custom names must be stored with R1C1 reference style
        Me.sprNurseRecord_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNurseRecord_Sheet2.ColumnCount = 10
        Me.sprNurseRecord_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNurseRecord_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = "간호문제(진단)및 처치"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 3).Value = "간호활동"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 4).Value = "담당"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 5).Value = "User"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 6).Value = "중요"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 7).Value = "nsAuto"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 8).Value = "작성일자"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Cells.Get(0, 9).Value = "최초작성일시"
        Me.sprNurseRecord_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNurseRecord_Sheet2.Columns.Get(0).CellType = TextCellType13
        Me.sprNurseRecord_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord_Sheet2.Columns.Get(0).Label = "일자"
        Me.sprNurseRecord_Sheet2.Columns.Get(0).Locked = True
        Me.sprNurseRecord_Sheet2.Columns.Get(0).TabStop = True
        Me.sprNurseRecord_Sheet2.Columns.Get(0).Tag = "일자"
        Me.sprNurseRecord_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(0).Width = 79.0!
        Me.sprNurseRecord_Sheet2.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNurseRecord_Sheet2.Columns.Get(1).CellType = TextCellType14
        Me.sprNurseRecord_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord_Sheet2.Columns.Get(1).Label = "시간"
        Me.sprNurseRecord_Sheet2.Columns.Get(1).Locked = True
        Me.sprNurseRecord_Sheet2.Columns.Get(1).Tag = "시간"
        Me.sprNurseRecord_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(1).Width = 45.0!
        TextCellType15.MaxLength = 100000
        TextCellType15.Multiline = True
        TextCellType15.ReadOnly = True
        TextCellType15.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType15.WordWrap = True
        Me.sprNurseRecord_Sheet2.Columns.Get(2).CellType = TextCellType15
        Me.sprNurseRecord_Sheet2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet2.Columns.Get(2).Label = "간호문제(진단)및 처치"
        Me.sprNurseRecord_Sheet2.Columns.Get(2).Locked = False
        Me.sprNurseRecord_Sheet2.Columns.Get(2).Tag = "간호문제"
        Me.sprNurseRecord_Sheet2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(2).Width = 311.0!
        Me.sprNurseRecord_Sheet2.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType16.MaxLength = 100000
        TextCellType16.Multiline = True
        TextCellType16.ReadOnly = True
        TextCellType16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType16.WordWrap = True
        Me.sprNurseRecord_Sheet2.Columns.Get(3).CellType = TextCellType16
        Me.sprNurseRecord_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet2.Columns.Get(3).Label = "간호활동"
        Me.sprNurseRecord_Sheet2.Columns.Get(3).Locked = False
        Me.sprNurseRecord_Sheet2.Columns.Get(3).Tag = "간호활동"
        Me.sprNurseRecord_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(3).Width = 311.0!
        Me.sprNurseRecord_Sheet2.Columns.Get(4).CellType = TextCellType17
        Me.sprNurseRecord_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet2.Columns.Get(4).Label = "담당"
        Me.sprNurseRecord_Sheet2.Columns.Get(4).Locked = True
        Me.sprNurseRecord_Sheet2.Columns.Get(4).Tag = "담당"
        Me.sprNurseRecord_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(4).Width = 80.0!
        TextCellType18.ReadOnly = True
        Me.sprNurseRecord_Sheet2.Columns.Get(5).CellType = TextCellType18
        Me.sprNurseRecord_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet2.Columns.Get(5).Label = "User"
        Me.sprNurseRecord_Sheet2.Columns.Get(5).Tag = "User"
        Me.sprNurseRecord_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(5).Width = 64.0!
        TextCellType19.ReadOnly = True
        Me.sprNurseRecord_Sheet2.Columns.Get(6).CellType = TextCellType19
        Me.sprNurseRecord_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet2.Columns.Get(6).Label = "중요"
        Me.sprNurseRecord_Sheet2.Columns.Get(6).Tag = "중요"
        Me.sprNurseRecord_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(6).Width = 42.0!
        TextCellType20.ReadOnly = True
        Me.sprNurseRecord_Sheet2.Columns.Get(7).CellType = TextCellType20
        Me.sprNurseRecord_Sheet2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord_Sheet2.Columns.Get(7).Label = "nsAuto"
        Me.sprNurseRecord_Sheet2.Columns.Get(7).Tag = "nsAuto"
        Me.sprNurseRecord_Sheet2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(8).CellType = TextCellType21
        Me.sprNurseRecord_Sheet2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord_Sheet2.Columns.Get(8).Label = "작성일자"
        Me.sprNurseRecord_Sheet2.Columns.Get(8).Locked = True
        Me.sprNurseRecord_Sheet2.Columns.Get(8).Tag = "작성일자"
        Me.sprNurseRecord_Sheet2.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(8).Width = 87.0!
        Me.sprNurseRecord_Sheet2.Columns.Get(9).CellType = TextCellType22
        Me.sprNurseRecord_Sheet2.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord_Sheet2.Columns.Get(9).Label = "최초작성일시"
        Me.sprNurseRecord_Sheet2.Columns.Get(9).Locked = True
        Me.sprNurseRecord_Sheet2.Columns.Get(9).Tag = "최초작성일시"
        Me.sprNurseRecord_Sheet2.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord_Sheet2.Columns.Get(9).Width = 120.0!
        Me.sprNurseRecord_Sheet2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNurseRecord_Sheet2.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.Locked = False
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.Protect = True
        Me.sprNurseRecord_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprNurseRecord_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.Locked = False
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.Locked = False
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'pnlTop
        Me.pnlTop.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlTop.Appearance.Options.UseBackColor = True
        Me.pnlTop.Controls.Add(Me.lblFixTime)
        Me.pnlTop.Controls.Add(Me.dtiFixHm)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(30, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(756, 25)
        Me.pnlTop.TabIndex = 95
        'lblFixTime
        Me.lblFixTime.AutoSize = True
        Me.lblFixTime.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblFixTime.Location = New System.Drawing.Point(3, 6)
        Me.lblFixTime.Name = "lblFixTime"
        Me.lblFixTime.Size = New System.Drawing.Size(53, 12)
        Me.lblFixTime.TabIndex = 0
        Me.lblFixTime.Text = "고정시간"
        'dtiFixHm
        Me.dtiFixHm.AutoAdvance = True
        Me.dtiFixHm.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiFixHm.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.ButtonClear.Visible = True
        Me.dtiFixHm.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiFixHm.ButtonDropDown.Visible = True
        Me.dtiFixHm.CustomFormat = "HH:mm"
        Me.dtiFixHm.DateTimeSelectorVisibility = CType(2, DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility)
        Me.dtiFixHm.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.dtiFixHm.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiFixHm.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiFixHm.IsPopupCalendarOpen = False
        Me.dtiFixHm.Location = New System.Drawing.Point(62, 2)
        Me.dtiFixHm.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiFixHm.MonthCalendar.ClearButtonVisible = True
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.MonthCalendar.DisplayMonth = New Date(2021, 12, 1, 0, 0, 0, 0)
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.MonthCalendar.TodayButtonVisible = True
        Me.dtiFixHm.MonthCalendar.Visible = False
        Me.dtiFixHm.Name = "dtiFixHm"
        Me.dtiFixHm.Size = New System.Drawing.Size(99, 21)
        Me.dtiFixHm.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiFixHm.TabIndex = 1
        'tabSubMenu
        Me.tabSubMenu.AutoSelectAttachedControl = False
        Me.tabSubMenu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tabSubMenu.ContainerControlProcessDialogKey = True
        Me.tabSubMenu.ControlBox.CloseBox.Name = ""
        Me.tabSubMenu.ControlBox.MenuBox.Name = ""
        Me.tabSubMenu.ControlBox.MenuBox.Visible = False
        Me.tabSubMenu.ControlBox.Name = ""
        Me.tabSubMenu.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabSubMenu.ControlBox.MenuBox, Me.tabSubMenu.ControlBox.CloseBox})
        Me.tabSubMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.tabSubMenu.Location = New System.Drawing.Point(0, 0)
        Me.tabSubMenu.Name = "tabSubMenu"
        Me.tabSubMenu.ReorderTabsEnabled = True
        Me.tabSubMenu.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabSubMenu.SelectedTabIndex = 0
        Me.tabSubMenu.Size = New System.Drawing.Size(30, 301)
        Me.tabSubMenu.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Top
        Me.tabSubMenu.TabCloseButtonHot = Nothing
        Me.tabSubMenu.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tabSubMenu.TabHorizontalSpacing = 2
        Me.tabSubMenu.TabIndex = 91
        Me.tabSubMenu.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabiDay, Me.tabiHistory, Me.btnWeHistory, Me.btnIbHistory})
        Me.tabSubMenu.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.tabSubMenu.Text = "SuperTabStrip1"
        'tabiDay
        Me.tabiDay.GlobalItem = False
        Me.tabiDay.Name = "tabiDay"
        Me.tabiDay.Tag = "당일내역"
        Me.tabiDay.Text = "당" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "내" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "역"
        'tabiHistory
        Me.tabiHistory.GlobalItem = False
        Me.tabiHistory.Name = "tabiHistory"
        Me.tabiHistory.Tag = "과거력"
        Me.tabiHistory.Text = "과" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "거" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "력"
        'btnWeHistory
        Me.btnWeHistory.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnWeHistory.FontBold = True
        Me.btnWeHistory.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnWeHistory.Name = "btnWeHistory"
        Me.btnWeHistory.Text = "외" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "래" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "과" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "거" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "력"
        'btnIbHistory
        Me.btnIbHistory.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnIbHistory.FontBold = True
        Me.btnIbHistory.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnIbHistory.Name = "btnIbHistory"
        Me.btnIbHistory.Text = "입" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "원" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "과" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "거" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "력" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "창" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'cmbWriter
        Me.cmbWriter.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmbWriter.Location = New System.Drawing.Point(0, 0)
        Me.cmbWriter.Name = "cmbWriter"
        Me.cmbWriter.Properties.Appearance.Options.UseFont = True
        Me.cmbWriter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbWriter.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.cmbWriter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmbWriter.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbWriter.Size = New System.Drawing.Size(125, 18)
        Me.cmbWriter.TabIndex = 3
        'mnubNurseMenu
        Me.mnubNurseMenu.AntiAlias = True
        Me.mnubNurseMenu.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.mnubNurseMenu.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.mnubNurseMenu.IsMaximized = False
        Me.mnubNurseMenu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuNurseMenu})
        Me.mnubNurseMenu.Location = New System.Drawing.Point(283, 48)
        Me.mnubNurseMenu.Name = "mnubNurseMenu"
        Me.mnubNurseMenu.Size = New System.Drawing.Size(126, 27)
        Me.mnubNurseMenu.Stretch = True
        Me.mnubNurseMenu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.mnubNurseMenu.TabIndex = 93
        Me.mnubNurseMenu.TabStop = False
        Me.mnubNurseMenu.Text = "ContextMenuBar1"
        'mnuNurseMenu
        Me.mnuNurseMenu.AutoExpandOnClick = True
        Me.mnuNurseMenu.Name = "mnuNurseMenu"
        Me.mnuNurseMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuDelete, Me.mnuAllDelete, Me.mnuCodeAdd, Me.mnuCheck, Me.mnuDisCheck})
        Me.mnuNurseMenu.Text = "간호기록"
        'mnuDelete
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "줄삭제"
        'mnuAllDelete
        Me.mnuAllDelete.Name = "mnuAllDelete"
        Me.mnuAllDelete.Text = "전체삭제"
        'mnuCodeAdd
        Me.mnuCodeAdd.BeginGroup = True
        Me.mnuCodeAdd.Name = "mnuCodeAdd"
        Me.mnuCodeAdd.Text = "간호기록묶음등록"
        'mnuCheck
        Me.mnuCheck.BeginGroup = True
        Me.mnuCheck.Name = "mnuCheck"
        Me.mnuCheck.Text = "중요간호기록체크"
        'mnuDisCheck
        Me.mnuDisCheck.Name = "mnuDisCheck"
        Me.mnuDisCheck.Text = "중요간호기록취소"
        'pnlSetting2
        Me.pnlSetting2.Controls.Add(Me.sprNurseRecord1)
        Me.pnlSetting2.Controls.Add(Me.Splitter2)
        Me.pnlSetting2.Controls.Add(Me.pnlPastYmd)
        Me.pnlSetting2.Controls.Add(Me.Splitter1)
        Me.pnlSetting2.Controls.Add(Me.pnlDataSet1)
        Me.pnlSetting2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetting2.Location = New System.Drawing.Point(0, 301)
        Me.pnlSetting2.Name = "pnlSetting2"
        Me.pnlSetting2.Size = New System.Drawing.Size(786, 344)
        Me.pnlSetting2.TabIndex = 2
        'sprNurseRecord1
        Me.sprNurseRecord1.AccessibleDescription = "sprNurseRecord1, Sheet1, Row 0, Column 0, "
        Me.sprNurseRecord1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprNurseRecord1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprNurseRecord1.Location = New System.Drawing.Point(128, 135)
        Me.sprNurseRecord1.Name = "sprNurseRecord1"
        Me.sprNurseRecord1.PaintSelectionHeader = False
        Me.sprNurseRecord1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNurseRecord1_Sheet1})
        Me.sprNurseRecord1.Size = New System.Drawing.Size(658, 209)
        Me.sprNurseRecord1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprNurseRecord1.TabIndex = 23
        'IM3
        IM3.Parent = New FarPoint.Win.Spread.InputMap()
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.V, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.X, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.RotateReference)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.SelectRow)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        IM3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearSelectedCellsData)
        Me.sprNurseRecord1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, IM3)
        'IM4
        IM4.Parent = New FarPoint.Win.Spread.InputMap()
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[Next], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[Next], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfRows)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[Next], System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfRows)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfColumns)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[Next], System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfColumns)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToFirstColumn)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToLastColumn)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToFirstCell)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToLastCell)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.SelectColumn)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.SelectSheet)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.CSEStopEditing)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Oemplus, System.Windows.Forms.Keys.Alt), "AutoSum")
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.RotateReference)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        IM4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        Me.sprNurseRecord1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, IM4)
        'sprNurseRecord1_Sheet1
        Me.sprNurseRecord1_Sheet1.Reset()
        Me.sprNurseRecord1_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be stored with R1C1 reference style
        Me.sprNurseRecord1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNurseRecord1_Sheet1.ColumnCount = 8
        Me.sprNurseRecord1_Sheet1.RowCount = 1
        Me.sprNurseRecord1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNurseRecord1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "간호내용"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "담당"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "User"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "nsAuto"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "중요"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "최초작성일시"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.Columns.Get(0).CellType = TextCellType23
        Me.sprNurseRecord1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord1_Sheet1.Columns.Get(0).Label = "일자"
        Me.sprNurseRecord1_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprNurseRecord1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord1_Sheet1.Columns.Get(0).Width = 92.0!
        Me.sprNurseRecord1_Sheet1.Columns.Get(1).CellType = TextCellType24
        Me.sprNurseRecord1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord1_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprNurseRecord1_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprNurseRecord1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType25.MaxLength = 1000
        TextCellType25.ReadOnly = True
        Me.sprNurseRecord1_Sheet1.Columns.Get(2).CellType = TextCellType25
        Me.sprNurseRecord1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNurseRecord1_Sheet1.Columns.Get(2).Label = "간호내용"
        Me.sprNurseRecord1_Sheet1.Columns.Get(2).Tag = "간호내용"
        Me.sprNurseRecord1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNurseRecord1_Sheet1.Columns.Get(2).Width = 663.0!
        Me.sprNurseRecord1_Sheet1.Columns.Get(3).CellType = TextCellType26
        Me.sprNurseRecord1_Sheet1.Columns.Get(3).Label = "담당"
        Me.sprNurseRecord1_Sheet1.Columns.Get(3).Tag = "담당"
        Me.sprNurseRecord1_Sheet1.Columns.Get(4).CellType = TextCellType27
        Me.sprNurseRecord1_Sheet1.Columns.Get(4).Label = "User"
        Me.sprNurseRecord1_Sheet1.Columns.Get(4).Tag = "User"
        Me.sprNurseRecord1_Sheet1.Columns.Get(5).CellType = TextCellType28
        Me.sprNurseRecord1_Sheet1.Columns.Get(5).Label = "nsAuto"
        Me.sprNurseRecord1_Sheet1.Columns.Get(5).Tag = "nsAuto"
        Me.sprNurseRecord1_Sheet1.Columns.Get(6).CellType = TextCellType29
        Me.sprNurseRecord1_Sheet1.Columns.Get(6).Label = "중요"
        Me.sprNurseRecord1_Sheet1.Columns.Get(6).Tag = "중요"
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).CellType = TextCellType30
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).Label = "최초작성일시"
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).Locked = True
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).Tag = "최초작성일시"
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNurseRecord1_Sheet1.Columns.Get(7).Width = 120.0!
        Me.sprNurseRecord1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.DefaultStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprNurseRecord1_Sheet1.Protect = True
        Me.sprNurseRecord1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprNurseRecord1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.Rows.Default.Height = 16.0!
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNurseRecord1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNurseRecord1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'Splitter2
        Me.Splitter2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter2.Location = New System.Drawing.Point(125, 135)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 209)
        Me.Splitter2.TabIndex = 22
        Me.Splitter2.TabStop = False
        'pnlPastYmd
        Me.pnlPastYmd.Controls.Add(Me.sprHisYmd1)
        Me.pnlPastYmd.Controls.Add(Me.mtxtPastYmd)
        Me.pnlPastYmd.Controls.Add(Me.cmbWriter)
        Me.pnlPastYmd.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPastYmd.Location = New System.Drawing.Point(0, 135)
        Me.pnlPastYmd.Name = "pnlPastYmd"
        Me.pnlPastYmd.Size = New System.Drawing.Size(125, 209)
        Me.pnlPastYmd.TabIndex = 21
        'sprHisYmd1
        Me.sprHisYmd1.AccessibleDescription = ""
        Me.sprHisYmd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHisYmd1.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprHisYmd1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHisYmd1.HorizontalScrollBar.Name = ""
        Me.sprHisYmd1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.sprHisYmd1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprHisYmd1.Location = New System.Drawing.Point(0, 39)
        Me.sprHisYmd1.Name = "sprHisYmd1"
        Me.sprHisYmd1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHisYmd1_Sheet1})
        Me.sprHisYmd1.Size = New System.Drawing.Size(125, 170)
        Me.sprHisYmd1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprHisYmd1.TabIndex = 16
        'sprHisYmd1_Sheet1
        Me.sprHisYmd1_Sheet1.Reset()
        Me.sprHisYmd1_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be stored with R1C1 reference style
        Me.sprHisYmd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHisYmd1_Sheet1.ColumnCount = 1
        Me.sprHisYmd1_Sheet1.RowCount = 1
        Me.sprHisYmd1_Sheet1.RowHeader.ColumnCount = 0
        Me.sprHisYmd1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHisYmd1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "과거일자"
        Me.sprHisYmd1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Label = "과거일자"
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Locked = True
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Tag = "과거일자"
        Me.sprHisYmd1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Width = 104.0!
        Me.sprHisYmd1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer1
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprHisYmd1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHisYmd1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHisYmd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'mtxtPastYmd
        Me.mtxtPastYmd.Dock = System.Windows.Forms.DockStyle.Top
        Me.mtxtPastYmd.Location = New System.Drawing.Point(0, 18)
        Me.mtxtPastYmd.Mask = "####-##-##"
        Me.mtxtPastYmd.Name = "mtxtPastYmd"
        Me.mtxtPastYmd.Size = New System.Drawing.Size(125, 21)
        Me.mtxtPastYmd.TabIndex = 0
        Me.mtxtPastYmd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Splitter1
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 133)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(786, 2)
        Me.Splitter1.TabIndex = 10
        Me.Splitter1.TabStop = False
        'pnlDataSet1
        Me.pnlDataSet1.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlDataSet1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlDataSet1.Controls.Add(Me.mnubNurseMenu)
        Me.pnlDataSet1.Controls.Add(Me.sprNeyong1)
        Me.pnlDataSet1.Controls.Add(Me.Splitter3)
        Me.pnlDataSet1.Controls.Add(Me.Panel2)
        Me.pnlDataSet1.Controls.Add(Me.Panel1)
        Me.pnlDataSet1.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlDataSet1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDataSet1.Location = New System.Drawing.Point(0, 0)
        Me.pnlDataSet1.Name = "pnlDataSet1"
        Me.pnlDataSet1.Size = New System.Drawing.Size(786, 133)
        Me.pnlDataSet1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlDataSet1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlDataSet1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlDataSet1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlDataSet1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlDataSet1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlDataSet1.Style.GradientAngle = 90
        Me.pnlDataSet1.TabIndex = 0
        'sprNeyong1
        Me.sprNeyong1.AccessibleDescription = "sprNeyong1, Sheet1, Row 0, Column 0, "
        Me.sprNeyong1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNeyong1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprNeyong1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNeyong1.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprNeyong1.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprNeyong1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprNeyong1.Location = New System.Drawing.Point(128, 0)
        Me.sprNeyong1.Name = "sprNeyong1"
        Me.sprNeyong1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNeyong1_Sheet1})
        Me.sprNeyong1.Size = New System.Drawing.Size(588, 133)
        Me.sprNeyong1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprNeyong1.TabIndex = 24
        Me.sprNeyong1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNeyong1.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprNeyong1.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        'sprNeyong1_Sheet1
        Me.sprNeyong1_Sheet1.Reset()
        Me.sprNeyong1_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be stored with R1C1 reference style
        Me.sprNeyong1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNeyong1_Sheet1.ColumnCount = 1
        Me.sprNeyong1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNeyong1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprNeyong1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ColumnHeader.Rows.Get(0).Height = 3.0!
        TextCellType31.MaxLength = 500
        Me.sprNeyong1_Sheet1.Columns.Get(0).CellType = TextCellType31
        Me.sprNeyong1_Sheet1.Columns.Get(0).Label = " "
        Me.sprNeyong1_Sheet1.Columns.Get(0).Tag = "내용"
        Me.sprNeyong1_Sheet1.Columns.Get(0).Width = 499.0!
        Me.sprNeyong1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprNeyong1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.Rows.Default.Height = 16.0!
        Me.sprNeyong1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNeyong1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprNeyong1_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNeyong1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNeyong1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'Splitter3
        Me.Splitter3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter3.Location = New System.Drawing.Point(125, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 133)
        Me.Splitter3.TabIndex = 23
        Me.Splitter3.TabStop = False
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkFix)
        Me.Panel2.Controls.Add(Me.txtInfo1Ymd)
        Me.Panel2.Controls.Add(Me.dtiTime1)
        Me.Panel2.Controls.Add(Me.GroupPanel1)
        Me.Panel2.Controls.Add(Me.chkImportant1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(125, 133)
        Me.Panel2.TabIndex = 16
        'chkFix
        Me.chkFix.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkFix.Location = New System.Drawing.Point(79, 25)
        Me.chkFix.Name = "chkFix"
        Me.chkFix.Size = New System.Drawing.Size(51, 21)
        Me.chkFix.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkFix.TabIndex = 37
        Me.chkFix.Text = "고정"
        'txtInfo1Ymd
        Me.txtInfo1Ymd.BackColor = System.Drawing.Color.White
        Me.txtInfo1Ymd.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInfo1Ymd.Border.BorderBottomWidth = 2
        Me.txtInfo1Ymd.Border.BorderColor = System.Drawing.Color.White
        Me.txtInfo1Ymd.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInfo1Ymd.Border.BorderLeftWidth = 2
        Me.txtInfo1Ymd.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInfo1Ymd.Border.BorderRightWidth = 2
        Me.txtInfo1Ymd.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInfo1Ymd.Border.BorderTopWidth = 2
        Me.txtInfo1Ymd.Border.Class = "TextBoxBorder"
        Me.txtInfo1Ymd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInfo1Ymd.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtInfo1Ymd.ForeColor = System.Drawing.Color.Green
        Me.txtInfo1Ymd.Location = New System.Drawing.Point(3, 86)
        Me.txtInfo1Ymd.Multiline = True
        Me.txtInfo1Ymd.Name = "txtInfo1Ymd"
        Me.txtInfo1Ymd.PreventEnterBeep = True
        Me.txtInfo1Ymd.ReadOnly = True
        Me.txtInfo1Ymd.Size = New System.Drawing.Size(99, 44)
        Me.txtInfo1Ymd.TabIndex = 36
        Me.txtInfo1Ymd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'dtiTime1
        Me.dtiTime1.AllowEmptyState = False
        Me.dtiTime1.AutoAdvance = True
        Me.dtiTime1.AutoOverwrite = False
        Me.dtiTime1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiTime1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime1.ButtonCustom.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF006)
        Me.dtiTime1.ButtonCustom.Visible = True
        Me.dtiTime1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiTime1.CustomFormat = "HH:mm"
        Me.dtiTime1.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiTime1.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiTime1.IsPopupCalendarOpen = False
        Me.dtiTime1.Location = New System.Drawing.Point(2, 25)
        Me.dtiTime1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime1.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiTime1.MonthCalendar.ClearButtonVisible = True
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiTime1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime1.MonthCalendar.DisplayMonth = New Date(2019, 3, 1, 0, 0, 0, 0)
        Me.dtiTime1.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiTime1.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime1.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiTime1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime1.MonthCalendar.TodayButtonVisible = True
        Me.dtiTime1.Name = "dtiTime1"
        Me.dtiTime1.Size = New System.Drawing.Size(76, 21)
        Me.dtiTime1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiTime1.TabIndex = 2
        Me.dtiTime1.Value = New Date(2019, 3, 5, 12, 8, 37, 138)
        'GroupPanel1
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.optRepeat2)
        Me.GroupPanel1.Controls.Add(Me.optRepeat1)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.DrawTitleBox = False
        Me.GroupPanel1.Location = New System.Drawing.Point(3, 47)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(98, 37)
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 27
        Me.GroupPanel1.Text = "Repeat 방식"
        'optRepeat2
        Me.optRepeat2.AutoSize = True
        Me.optRepeat2.BackColor = System.Drawing.Color.Transparent
        Me.optRepeat2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optRepeat2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optRepeat2.Location = New System.Drawing.Point(48, -3)
        Me.optRepeat2.Name = "optRepeat2"
        Me.optRepeat2.Size = New System.Drawing.Size(51, 18)
        Me.optRepeat2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optRepeat2.TabIndex = 9
        Me.optRepeat2.Text = "삽입"
        'optRepeat1
        Me.optRepeat1.AutoSize = True
        Me.optRepeat1.BackColor = System.Drawing.Color.Transparent
        Me.optRepeat1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optRepeat1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optRepeat1.Checked = True
        Me.optRepeat1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optRepeat1.CheckValue = "Y"
        Me.optRepeat1.Location = New System.Drawing.Point(3, -3)
        Me.optRepeat1.Name = "optRepeat1"
        Me.optRepeat1.Size = New System.Drawing.Size(51, 18)
        Me.optRepeat1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optRepeat1.TabIndex = 8
        Me.optRepeat1.Text = "추가"
        'chkImportant1
        Me.chkImportant1.AutoSize = True
        Me.chkImportant1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkImportant1.Location = New System.Drawing.Point(2, 4)
        Me.chkImportant1.Name = "chkImportant1"
        Me.chkImportant1.Size = New System.Drawing.Size(51, 18)
        Me.chkImportant1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkImportant1.TabIndex = 7
        Me.chkImportant1.Text = "중" & Global.Microsoft.VisualBasic.ChrW(13) & "요"
        'Panel1
        Me.Panel1.Controls.Add(Me.btnSave1)
        Me.Panel1.Controls.Add(Me.btnSave1Next)
        Me.Panel1.Controls.Add(Me.btnWeHistory1)
        Me.Panel1.Controls.Add(Me.btnDelete1)
        Me.Panel1.Controls.Add(Me.btnCancel1)
        Me.Panel1.Controls.Add(Me.btnCC)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(716, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(70, 133)
        Me.Panel1.TabIndex = 15
        'btnSave1
        Me.btnSave1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave1.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave1.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnSave1.Location = New System.Drawing.Point(4, 3)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave1.Size = New System.Drawing.Size(31, 23)
        Me.btnSave1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave1.TabIndex = 4
        Me.btnSave1.Text = "저장"
        Me.btnSave1.TextColor = System.Drawing.Color.White
        'btnSave1Next
        Me.btnSave1Next.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave1Next.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave1Next.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnSave1Next.Location = New System.Drawing.Point(36, 3)
        Me.btnSave1Next.Name = "btnSave1Next"
        Me.btnSave1Next.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave1Next.Size = New System.Drawing.Size(31, 23)
        Me.btnSave1Next.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave1Next.TabIndex = 12
        Me.btnSave1Next.Text = "Next"
        Me.btnSave1Next.TextColor = System.Drawing.Color.White
        'btnWeHistory1
        Me.btnWeHistory1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnWeHistory1.BackColor = System.Drawing.Color.SteelBlue
        Me.btnWeHistory1.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnWeHistory1.Location = New System.Drawing.Point(4, 103)
        Me.btnWeHistory1.Name = "btnWeHistory1"
        Me.btnWeHistory1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnWeHistory1.Size = New System.Drawing.Size(63, 23)
        Me.btnWeHistory1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnWeHistory1.TabIndex = 11
        Me.btnWeHistory1.Text = "(외래)"
        Me.btnWeHistory1.TextColor = System.Drawing.Color.White
        'btnDelete1
        Me.btnDelete1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete1.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete1.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnDelete1.Location = New System.Drawing.Point(4, 28)
        Me.btnDelete1.Name = "btnDelete1"
        Me.btnDelete1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnDelete1.Size = New System.Drawing.Size(63, 23)
        Me.btnDelete1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete1.TabIndex = 10
        Me.btnDelete1.Text = "일삭제"
        Me.btnDelete1.TextColor = System.Drawing.Color.White
        'btnCancel1
        Me.btnCancel1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel1.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnCancel1.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnCancel1.Location = New System.Drawing.Point(4, 53)
        Me.btnCancel1.Name = "btnCancel1"
        Me.btnCancel1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel1.Size = New System.Drawing.Size(63, 23)
        Me.btnCancel1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel1.TabIndex = 5
        Me.btnCancel1.Text = "취소"
        Me.btnCancel1.TextColor = System.Drawing.Color.White
        'btnCC
        Me.btnCC.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCC.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCC.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnCC.Location = New System.Drawing.Point(4, 78)
        Me.btnCC.Name = "btnCC"
        Me.btnCC.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCC.Size = New System.Drawing.Size(63, 23)
        Me.btnCC.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCC.TabIndex = 9
        Me.btnCC.Text = "간호묶음"
        Me.btnCC.TextColor = System.Drawing.Color.White
        'ctms1
        Me.ctms1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택반복1, Me.삭제1sep, Me.선택시간삭제1, Me.선택일삭제1, Me.중요기록체크1sep, Me.중요기록체크1, Me.중요기록체크취소1})
        Me.ctms1.Name = "ctms1"
        Me.ctms1.Size = New System.Drawing.Size(171, 126)
        '선택반복1
        Me.선택반복1.Name = "선택반복1"
        Me.선택반복1.Size = New System.Drawing.Size(170, 22)
        Me.선택반복1.Text = "선택반복"
        '삭제1sep
        Me.삭제1sep.Name = "삭제1sep"
        Me.삭제1sep.Size = New System.Drawing.Size(167, 6)
        '선택시간삭제1
        Me.선택시간삭제1.Name = "선택시간삭제1"
        Me.선택시간삭제1.Size = New System.Drawing.Size(170, 22)
        Me.선택시간삭제1.Text = "선택시간 삭제"
        '선택일삭제1
        Me.선택일삭제1.Name = "선택일삭제1"
        Me.선택일삭제1.Size = New System.Drawing.Size(170, 22)
        Me.선택일삭제1.Text = "선택일 삭제"
        '중요기록체크1sep
        Me.중요기록체크1sep.Name = "중요기록체크1sep"
        Me.중요기록체크1sep.Size = New System.Drawing.Size(167, 6)
        '중요기록체크1
        Me.중요기록체크1.Name = "중요기록체크1"
        Me.중요기록체크1.Size = New System.Drawing.Size(170, 22)
        Me.중요기록체크1.Text = "중요기록체크"
        '중요기록체크취소1
        Me.중요기록체크취소1.Name = "중요기록체크취소1"
        Me.중요기록체크취소1.Size = New System.Drawing.Size(170, 22)
        Me.중요기록체크취소1.Text = "중요기록체크취소"
        'ctms
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택시간삭제, Me.선택일삭제, Me.선택반복})
        Me.ctms.Name = "ctms1"
        Me.ctms.Size = New System.Drawing.Size(151, 70)
        '선택시간삭제
        Me.선택시간삭제.Name = "선택시간삭제"
        Me.선택시간삭제.Size = New System.Drawing.Size(150, 22)
        Me.선택시간삭제.Text = "선택시간 삭제"
        '선택일삭제
        Me.선택일삭제.Name = "선택일삭제"
        Me.선택일삭제.Size = New System.Drawing.Size(150, 22)
        Me.선택일삭제.Text = "선택일 삭제"
        '선택반복
        Me.선택반복.Name = "선택반복"
        Me.선택반복.Size = New System.Drawing.Size(150, 22)
        Me.선택반복.Text = "선택 반복"
        'ctms2
        Me.ctms2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택반복2})
        Me.ctms2.Name = "ctms2"
        Me.ctms2.Size = New System.Drawing.Size(123, 26)
        '선택반복2
        Me.선택반복2.Name = "선택반복2"
        Me.선택반복2.Size = New System.Drawing.Size(122, 22)
        Me.선택반복2.Text = "선택반복"
        'frmNurseRecords
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Controls.Add(Me.pnlSetting2)
        Me.Controls.Add(Me.pnlSetting1)
        Me.Name = "frmNurseRecords"
        Me.Size = New System.Drawing.Size(786, 645)
        Me.pnlSetting1.ResumeLayout(False)
        CType(Me.sprNurseRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNurseRecord_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNurseRecord_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.dtiFixHm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnubNurseMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSetting2.ResumeLayout(False)
        CType(Me.sprNurseRecord1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNurseRecord1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPastYmd.ResumeLayout(False)
        Me.pnlPastYmd.PerformLayout()
        CType(Me.sprHisYmd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHisYmd1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDataSet1.ResumeLayout(False)
        CType(Me.sprNeyong1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNeyong1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dtiTime1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ctms1.ResumeLayout(False)
        Me.ctms.ResumeLayout(False)
        Me.ctms2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
