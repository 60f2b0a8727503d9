Partial Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    'Windows Form Designer에는 다음 프로시저가 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim ComponentResourceManager4 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSkCodes))
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.줄지우기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.모두지우기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.주상병으로이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.면허변경Sep = New System.Windows.Forms.ToolStripSeparator()
        Me.면허변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.위로이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.아래로이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.과목수정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.결과수정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.상해외인수정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi감염병질환정보조회 = New System.Windows.Forms.ToolStripMenuItem()
        Me.재입원Sep = New System.Windows.Forms.ToolStripSeparator()
        Me.재입원등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.재입원등록취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabMain = New DevComponents.DotNetBar.TabStrip()
        Me.tabiSk = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabiKicho = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabiNmsg = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SkSpread = New FarPoint.Win.Spread.FpSpread()
        Me.sprCBSk_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCBSk_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.sprCBSk_Sheet3 = New FarPoint.Win.Spread.SheetView()
        Me.ctmsResult = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsTest = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi참고사항등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.열위치변경ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SkSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCBSk_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCBSk_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCBSk_Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsResult.SuspendLayout()
        Me.ctmsTest.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.줄지우기, Me.모두지우기, Me.주상병으로이동, Me.면허변경Sep, Me.면허변경, Me.ToolStripSeparator1, Me.위로이동, Me.아래로이동, Me.ToolStripSeparator2, Me.과목수정, Me.결과수정, Me.상해외인수정, Me.tsmi감염병질환정보조회, Me.재입원Sep, Me.재입원등록, Me.재입원등록취소})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(187, 292)
        '
        '줄지우기
        '
        Me.줄지우기.Name = "줄지우기"
        Me.줄지우기.Size = New System.Drawing.Size(186, 22)
        Me.줄지우기.Text = "줄지우기"
        '
        '모두지우기
        '
        Me.모두지우기.Name = "모두지우기"
        Me.모두지우기.Size = New System.Drawing.Size(186, 22)
        Me.모두지우기.Text = "모두지우기"
        '
        '주상병으로이동
        '
        Me.주상병으로이동.Name = "주상병으로이동"
        Me.주상병으로이동.Size = New System.Drawing.Size(186, 22)
        Me.주상병으로이동.Text = "주상병으로이동"
        '
        '면허변경Sep
        '
        Me.면허변경Sep.Name = "면허변경Sep"
        Me.면허변경Sep.Size = New System.Drawing.Size(183, 6)
        '
        '면허변경
        '
        Me.면허변경.Name = "면허변경"
        Me.면허변경.Size = New System.Drawing.Size(186, 22)
        Me.면허변경.Text = "면허변경"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        '위로이동
        '
        Me.위로이동.Name = "위로이동"
        Me.위로이동.Size = New System.Drawing.Size(186, 22)
        Me.위로이동.Text = "위로 이동"
        '
        '아래로이동
        '
        Me.아래로이동.Name = "아래로이동"
        Me.아래로이동.Size = New System.Drawing.Size(186, 22)
        Me.아래로이동.Text = "아래로 이동"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(183, 6)
        '
        '과목수정
        '
        Me.과목수정.Name = "과목수정"
        Me.과목수정.Size = New System.Drawing.Size(186, 22)
        Me.과목수정.Text = "과목 수정"
        '
        '결과수정
        '
        Me.결과수정.Name = "결과수정"
        Me.결과수정.Size = New System.Drawing.Size(186, 22)
        Me.결과수정.Text = "결과 수정"
        '
        '상해외인수정
        '
        Me.상해외인수정.Name = "상해외인수정"
        Me.상해외인수정.Size = New System.Drawing.Size(186, 22)
        Me.상해외인수정.Text = "상해외인 수정"
        '
        'tsmi감염병질환정보조회
        '
        Me.tsmi감염병질환정보조회.Name = "tsmi감염병질환정보조회"
        Me.tsmi감염병질환정보조회.Size = New System.Drawing.Size(186, 22)
        Me.tsmi감염병질환정보조회.Text = "감염병질환정보 조회"
        '
        '재입원Sep
        '
        Me.재입원Sep.Name = "재입원Sep"
        Me.재입원Sep.Size = New System.Drawing.Size(183, 6)
        '
        '재입원등록
        '
        Me.재입원등록.Name = "재입원등록"
        Me.재입원등록.Size = New System.Drawing.Size(186, 22)
        Me.재입원등록.Text = "재입원등록"
        '
        '재입원등록취소
        '
        Me.재입원등록취소.Name = "재입원등록취소"
        Me.재입원등록취소.Size = New System.Drawing.Size(186, 22)
        Me.재입원등록취소.Text = "재입원등록취소"
        '
        'tabMain
        '
        Me.tabMain.AutoHideSystemBox = True
        Me.tabMain.AutoSelectAttachedControl = True
        Me.tabMain.CanReorderTabs = False
        Me.tabMain.CloseButtonVisible = False
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTab = Me.tabiSk
        Me.tabMain.Size = New System.Drawing.Size(481, 22)
        Me.tabMain.Style = DevComponents.DotNetBar.eTabStripStyle.VS2005
        Me.tabMain.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Top
        Me.tabMain.TabIndex = 2
        Me.tabMain.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabMain.Tabs.Add(Me.tabiSk)
        Me.tabMain.Tabs.Add(Me.tabiKicho)
        Me.tabMain.Tabs.Add(Me.tabiNmsg)
        '
        'tabiSk
        '
        Me.tabiSk.Name = "tabiSk"
        Me.tabiSk.Text = "상병내역"
        '
        'tabiKicho
        '
        Me.tabiKicho.Name = "tabiKicho"
        Me.tabiKicho.Text = "기초검사"
        '
        'tabiNmsg
        '
        Me.tabiNmsg.Name = "tabiNmsg"
        Me.tabiNmsg.Text = "자격확인내역"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SkSpread)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(481, 172)
        Me.Panel1.TabIndex = 3
        '
        'SkSpread
        '
        Me.SkSpread.AccessibleDescription = "sprCBSk, 상병내역, Row 0, Column 0"
        Me.SkSpread.AccessibleName = "ComPublic.frmSkCodes.sprCBSK_kicho"
        Me.SkSpread.AllowDragDrop = True
        Me.SkSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SkSpread.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.SkSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SkSpread.EditModeReplace = True
        Me.SkSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SkSpread.Location = New System.Drawing.Point(0, 0)
        Me.SkSpread.Name = "sprCBSk"
        Me.SkSpread.RetainSelectionBlock = False
        Me.SkSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCBSk_Sheet1, Me.sprCBSk_Sheet2, Me.sprCBSk_Sheet3})
        Me.SkSpread.Size = New System.Drawing.Size(481, 172)
        Me.SkSpread.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SkSpread.TabIndex = 2
        Me.SkSpread.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.ShowArrowsAndMenu
        Me.SkSpread.TabStripInsertTab = False
        Me.SkSpread.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.SkSpread.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprCBSk_Sheet1
        '
        Me.sprCBSk_Sheet1.Reset()
        Me.sprCBSk_Sheet1.SheetName = "상병내역"
        Me.sprCBSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCBSk_Sheet1.ColumnCount = 21
        Me.sprCBSk_Sheet1.RowCount = 1
        Me.sprCBSk_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprCBSk_Sheet1.Cells.Get(0, 8).Value = ""
        Me.sprCBSk_Sheet1.Cells.Get(0, 10).Value = ""
        Me.sprCBSk_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "P"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "과"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "개시일자"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "결"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "상"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "특정"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "주"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "만성"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "DRG"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "진"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "면허"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "면허번호"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "jrAuto"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "감염"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "감염병코드"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "감염병이름"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "명칭2"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "재입원"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "jsauto"
        Me.sprCBSk_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        TextCellType35.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.ASCII
        Me.sprCBSk_Sheet1.Columns.Get(0).CellType = TextCellType35
        Me.sprCBSk_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(0).ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.sprCBSk_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprCBSk_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprCBSk_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(0).Width = 43.0!
        Me.sprCBSk_Sheet1.Columns.Get(1).CellType = TextCellType43
        Me.sprCBSk_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(1).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprCBSk_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprCBSk_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprCBSk_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(1).Width = 160.0!
        Me.sprCBSk_Sheet1.Columns.Get(2).CellType = TextCellType36
        Me.sprCBSk_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(2).Label = "P"
        Me.sprCBSk_Sheet1.Columns.Get(2).Tag = "P"
        Me.sprCBSk_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(2).Width = 17.0!
        Me.sprCBSk_Sheet1.Columns.Get(3).CellType = TextCellType38
        Me.sprCBSk_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(3).Label = "과"
        Me.sprCBSk_Sheet1.Columns.Get(3).Tag = "과"
        Me.sprCBSk_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(3).Width = 17.0!
        MaskCellType4.Mask = "####-##-##"
        Me.sprCBSk_Sheet1.Columns.Get(4).CellType = MaskCellType4
        Me.sprCBSk_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(4).Label = "개시일자"
        Me.sprCBSk_Sheet1.Columns.Get(4).Tag = "개시일자"
        Me.sprCBSk_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(4).Width = 67.0!
        Me.sprCBSk_Sheet1.Columns.Get(5).CellType = TextCellType37
        Me.sprCBSk_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(5).Label = "결"
        Me.sprCBSk_Sheet1.Columns.Get(5).Tag = "결"
        Me.sprCBSk_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(5).Width = 17.0!
        Me.sprCBSk_Sheet1.Columns.Get(6).CellType = TextCellType41
        Me.sprCBSk_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(6).Label = "상"
        Me.sprCBSk_Sheet1.Columns.Get(6).Tag = "상"
        Me.sprCBSk_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(6).Width = 17.0!
        Me.sprCBSk_Sheet1.Columns.Get(7).CellType = TextCellType45
        Me.sprCBSk_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(7).Label = "특정"
        Me.sprCBSk_Sheet1.Columns.Get(7).Tag = "특정기호"
        Me.sprCBSk_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(7).Width = 40.0!
        Me.sprCBSk_Sheet1.Columns.Get(8).CellType = TextCellType42
        Me.sprCBSk_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(8).Label = "주"
        Me.sprCBSk_Sheet1.Columns.Get(8).Tag = "주"
        Me.sprCBSk_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(8).Width = 17.0!
        Me.sprCBSk_Sheet1.Columns.Get(9).CellType = TextCellType39
        Me.sprCBSk_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(9).Label = "만성"
        Me.sprCBSk_Sheet1.Columns.Get(9).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(9).Tag = "만성"
        Me.sprCBSk_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(9).Width = 40.0!
        Me.sprCBSk_Sheet1.Columns.Get(10).CellType = TextCellType40
        Me.sprCBSk_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(10).Label = "DRG"
        Me.sprCBSk_Sheet1.Columns.Get(10).Tag = "DRG"
        Me.sprCBSk_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(10).Width = 40.0!
        Me.sprCBSk_Sheet1.Columns.Get(11).CellType = TextCellType44
        Me.sprCBSk_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(11).Label = "진"
        Me.sprCBSk_Sheet1.Columns.Get(11).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(11).Tag = "진"
        Me.sprCBSk_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(11).Width = 17.0!
        Me.sprCBSk_Sheet1.Columns.Get(12).CellType = TextCellType46
        Me.sprCBSk_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(12).Label = "면허"
        Me.sprCBSk_Sheet1.Columns.Get(12).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(12).Tag = "면허종류"
        Me.sprCBSk_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(12).Width = 35.0!
        Me.sprCBSk_Sheet1.Columns.Get(13).CellType = TextCellType47
        Me.sprCBSk_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(13).Label = "면허번호"
        Me.sprCBSk_Sheet1.Columns.Get(13).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(13).Tag = "면허번호"
        Me.sprCBSk_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(14).CellType = TextCellType48
        Me.sprCBSk_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(14).Label = "jrAuto"
        Me.sprCBSk_Sheet1.Columns.Get(14).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(14).Tag = "jrAuto"
        Me.sprCBSk_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(15).CellType = TextCellType49
        Me.sprCBSk_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(15).Label = "감염"
        Me.sprCBSk_Sheet1.Columns.Get(15).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(15).Tag = "감염병구분"
        Me.sprCBSk_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(15).Width = 35.0!
        Me.sprCBSk_Sheet1.Columns.Get(16).CellType = TextCellType50
        Me.sprCBSk_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(16).Label = "감염병코드"
        Me.sprCBSk_Sheet1.Columns.Get(16).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(16).Tag = "감염병코드"
        Me.sprCBSk_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(16).Width = 70.0!
        Me.sprCBSk_Sheet1.Columns.Get(17).CellType = TextCellType51
        Me.sprCBSk_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(17).Label = "감염병이름"
        Me.sprCBSk_Sheet1.Columns.Get(17).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(17).Tag = "감염병이름"
        Me.sprCBSk_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(17).Width = 150.0!
        Me.sprCBSk_Sheet1.Columns.Get(18).CellType = TextCellType52
        Me.sprCBSk_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet1.Columns.Get(18).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprCBSk_Sheet1.Columns.Get(18).Label = "명칭2"
        Me.sprCBSk_Sheet1.Columns.Get(18).Tag = "명칭2"
        Me.sprCBSk_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(18).Width = 160.0!
        Me.sprCBSk_Sheet1.Columns.Get(19).CellType = TextCellType53
        Me.sprCBSk_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(19).Label = "재입원"
        Me.sprCBSk_Sheet1.Columns.Get(19).Locked = True
        Me.sprCBSk_Sheet1.Columns.Get(19).Tag = "재입원"
        Me.sprCBSk_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(19).Width = 41.0!
        Me.sprCBSk_Sheet1.Columns.Get(20).Label = "jsauto"
        Me.sprCBSk_Sheet1.Columns.Get(20).Tag = "jsauto"
        Me.sprCBSk_Sheet1.Columns.Get(20).Visible = False
        Me.sprCBSk_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.Protect = True
        Me.sprCBSk_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCBSk_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.RowHeader.Columns.Get(0).Width = 25.0!
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.Rows.Default.Height = 18.0!
        Me.sprCBSk_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprCBSk_Sheet2
        '
        Me.sprCBSk_Sheet2.Reset()
        Me.sprCBSk_Sheet2.SheetName = "기초검사"
        Me.sprCBSk_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCBSk_Sheet2.ColumnCount = 13
        Me.sprCBSk_Sheet2.RowCount = 1
        Me.sprCBSk_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprCBSk_Sheet2.Cells.Get(0, 7).Tag = "kc6"
        Me.sprCBSk_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "검사일자"
        Me.sprCBSk_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprCBSk_Sheet2.ColumnHeader.Cells.Get(0, 12).Value = "UserName"
        Me.sprCBSk_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        DateTimeCellType4.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType4.TimeDefault = New Date(2025, 6, 16, 20, 23, 31, 0)
        Me.sprCBSk_Sheet2.Columns.Get(0).CellType = DateTimeCellType4
        Me.sprCBSk_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(0).Label = "검사일자"
        Me.sprCBSk_Sheet2.Columns.Get(0).Tag = "검사일자"
        Me.sprCBSk_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(0).Width = 70.0!
        DateTimeCellType5.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType5.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType5.TimeDefault = New Date(2025, 6, 16, 20, 24, 1, 0)
        DateTimeCellType5.UserDefinedFormat = "HH:mm"
        Me.sprCBSk_Sheet2.Columns.Get(1).CellType = DateTimeCellType5
        Me.sprCBSk_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(1).Label = "시간"
        Me.sprCBSk_Sheet2.Columns.Get(1).Tag = "시간"
        Me.sprCBSk_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(2).Tag = "kc1"
        Me.sprCBSk_Sheet2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(2).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(3).Tag = "kc2"
        Me.sprCBSk_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(3).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(4).Tag = "kc3"
        Me.sprCBSk_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(4).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(5).Tag = "kc4"
        Me.sprCBSk_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(5).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(6).Tag = "kc5"
        Me.sprCBSk_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(6).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(7).Tag = "kc6"
        Me.sprCBSk_Sheet2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(7).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(8).Tag = "kc7"
        Me.sprCBSk_Sheet2.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(8).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(9).Tag = "kc8"
        Me.sprCBSk_Sheet2.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(9).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(10).Tag = "kc9"
        Me.sprCBSk_Sheet2.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(10).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(11).Tag = "kc10"
        Me.sprCBSk_Sheet2.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(11).Width = 80.0!
        Me.sprCBSk_Sheet2.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(12).Label = "UserName"
        Me.sprCBSk_Sheet2.Columns.Get(12).Locked = True
        Me.sprCBSk_Sheet2.Columns.Get(12).Tag = "UserName"
        Me.sprCBSk_Sheet2.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet2.Columns.Get(12).Width = 80.0!
        Me.sprCBSk_Sheet2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.Locked = False
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.Protect = True
        Me.sprCBSk_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprCBSk_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet2.SheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet2.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprCBSk_Sheet3
        '
        Me.sprCBSk_Sheet3.Reset()
        Me.sprCBSk_Sheet3.SheetName = "자격확인내역"
        Me.sprCBSk_Sheet3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCBSk_Sheet3.ColumnCount = 8
        Me.sprCBSk_Sheet3.RowCount = 1
        Me.sprCBSk_Sheet3.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprCBSk_Sheet3.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 1).Value = "등록일자"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 2).Value = "종료일자"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 3).Value = "특정"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 4).Value = "공상"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 5).Value = "등록번호"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 6).Value = "상병기호1"
        Me.sprCBSk_Sheet3.ColumnHeader.Cells.Get(0, 7).Value = "상병기호2"
        Me.sprCBSk_Sheet3.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCBSk_Sheet3.Columns.Get(0).Label = "구분"
        Me.sprCBSk_Sheet3.Columns.Get(0).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(0).Tag = "구분"
        Me.sprCBSk_Sheet3.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(0).Width = 170.0!
        Me.sprCBSk_Sheet3.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(1).Label = "등록일자"
        Me.sprCBSk_Sheet3.Columns.Get(1).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(1).Tag = "등록일자"
        Me.sprCBSk_Sheet3.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(1).Width = 70.0!
        Me.sprCBSk_Sheet3.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(2).Label = "종료일자"
        Me.sprCBSk_Sheet3.Columns.Get(2).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(2).Tag = "종료일자"
        Me.sprCBSk_Sheet3.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(2).Width = 70.0!
        Me.sprCBSk_Sheet3.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(3).Label = "특정"
        Me.sprCBSk_Sheet3.Columns.Get(3).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(3).Tag = "특정"
        Me.sprCBSk_Sheet3.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(3).Width = 80.0!
        Me.sprCBSk_Sheet3.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(4).Label = "공상"
        Me.sprCBSk_Sheet3.Columns.Get(4).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(4).Tag = "공상"
        Me.sprCBSk_Sheet3.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(4).Width = 50.0!
        Me.sprCBSk_Sheet3.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(5).Label = "등록번호"
        Me.sprCBSk_Sheet3.Columns.Get(5).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(5).Tag = "등록번호"
        Me.sprCBSk_Sheet3.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(5).Width = 80.0!
        Me.sprCBSk_Sheet3.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(6).Label = "상병기호1"
        Me.sprCBSk_Sheet3.Columns.Get(6).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(6).Tag = "상병기호1"
        Me.sprCBSk_Sheet3.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(6).Width = 70.0!
        Me.sprCBSk_Sheet3.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(7).Label = "상병기호2"
        Me.sprCBSk_Sheet3.Columns.Get(7).Locked = True
        Me.sprCBSk_Sheet3.Columns.Get(7).Tag = "상병기호2"
        Me.sprCBSk_Sheet3.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet3.Columns.Get(7).Width = 70.0!
        Me.sprCBSk_Sheet3.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet3.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.Locked = False
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.Protect = True
        Me.sprCBSk_Sheet3.RowHeader.Columns.Default.Resizable = False
        Me.sprCBSk_Sheet3.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet3.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet3.SheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet3.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCBSk_Sheet3.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet3.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprCBSk_Sheet3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctmsResult
        '
        Me.ctmsResult.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ctmsResult.Name = "ctmsResult"
        Me.ctmsResult.Size = New System.Drawing.Size(183, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DoubleClickEnabled = True
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem1.Text = "결과 항목 일괄 지정"
        '
        'ctmsTest
        '
        Me.ctmsTest.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi참고사항등록, Me.열위치변경ToolStripMenuItem})
        Me.ctmsTest.Name = "ctms"
        Me.ctmsTest.Size = New System.Drawing.Size(175, 48)
        '
        'tsmi참고사항등록
        '
        Me.tsmi참고사항등록.Name = "tsmi참고사항등록"
        Me.tsmi참고사항등록.Size = New System.Drawing.Size(174, 22)
        Me.tsmi참고사항등록.Text = "참고사항으로 등록"
        '
        '열위치변경ToolStripMenuItem
        '
        Me.열위치변경ToolStripMenuItem.Name = "열위치변경ToolStripMenuItem"
        Me.열위치변경ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.열위치변경ToolStripMenuItem.Text = "열 위치 변경"
        '
        'frmSkCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmSkCodes"
        Me.Size = New System.Drawing.Size(481, 194)
        Me.ctms.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.SkSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCBSk_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCBSk_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCBSk_Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsResult.ResumeLayout(False)
        Me.ctmsTest.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
