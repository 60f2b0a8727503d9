<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmYscodes
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType62 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType63 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType64 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType65 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType66 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType67 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType68 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType69 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType70 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType71 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType72 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Tab_Schar = New DevComponents.DotNetBar.SuperTabStrip()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem9 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem10 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem11 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem12 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem13 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem14 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem15 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem18 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem19 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem20 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem21 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem22 = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.chk_Bigup = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txt_SearchCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chk_wechk = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.com_Gasan = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_Mcode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_Hcode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_SearchGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.com_gubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.sprCode = New FarPoint.Win.Spread.FpSpread()
        Me.sprCode_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pop_menu = New DevComponents.DotNetBar.ContextMenuBar()
        Me.pop_bColor = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_bPInformation = New DevComponents.DotNetBar.ButtonItem()
        Me.ColorPickerDropDown1 = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.pop_jColor = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_jJinchal_ys = New DevComponents.DotNetBar.ButtonItem()
        Me.cp진료실색지정 = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.btn_jPInformation = New DevComponents.DotNetBar.ButtonItem()
        Me.ColorPickerDropDown2 = New DevComponents.DotNetBar.ColorPickerDropDown()
        CType(Me.Tab_Schar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pop_menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab_Schar
        '
        Me.Tab_Schar.AutoSelectAttachedControl = False
        Me.Tab_Schar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Tab_Schar.ContainerControlProcessDialogKey = True
        Me.Tab_Schar.ControlBox.CloseBox.Name = ""
        Me.Tab_Schar.ControlBox.MenuBox.Name = ""
        Me.Tab_Schar.ControlBox.MenuBox.Visible = False
        Me.Tab_Schar.ControlBox.Name = ""
        Me.Tab_Schar.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Tab_Schar.ControlBox.MenuBox, Me.Tab_Schar.ControlBox.CloseBox})
        Me.Tab_Schar.Dock = System.Windows.Forms.DockStyle.Left
        Me.Tab_Schar.Location = New System.Drawing.Point(0, 51)
        Me.Tab_Schar.Name = "Tab_Schar"
        Me.Tab_Schar.ReorderTabsEnabled = True
        Me.Tab_Schar.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tab_Schar.SelectedTabIndex = 0
        Me.Tab_Schar.Size = New System.Drawing.Size(37, 451)
        Me.Tab_Schar.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.Tab_Schar.TabCloseButtonHot = Nothing
        Me.Tab_Schar.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Tab_Schar.TabIndex = 12
        Me.Tab_Schar.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem7, Me.SuperTabItem8, Me.SuperTabItem9, Me.SuperTabItem10, Me.SuperTabItem11, Me.SuperTabItem12, Me.SuperTabItem13, Me.SuperTabItem14, Me.SuperTabItem15, Me.SuperTabItem18, Me.SuperTabItem19, Me.SuperTabItem20, Me.SuperTabItem21, Me.SuperTabItem22})
        Me.Tab_Schar.Text = "전체"
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "전"
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Tag = "가"
        Me.SuperTabItem7.Text = "가"
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Tag = "나"
        Me.SuperTabItem8.Text = "나"
        '
        'SuperTabItem9
        '
        Me.SuperTabItem9.GlobalItem = False
        Me.SuperTabItem9.Name = "SuperTabItem9"
        Me.SuperTabItem9.Tag = "다"
        Me.SuperTabItem9.Text = "다"
        '
        'SuperTabItem10
        '
        Me.SuperTabItem10.GlobalItem = False
        Me.SuperTabItem10.Name = "SuperTabItem10"
        Me.SuperTabItem10.Tag = "라"
        Me.SuperTabItem10.Text = "라"
        '
        'SuperTabItem11
        '
        Me.SuperTabItem11.GlobalItem = False
        Me.SuperTabItem11.Name = "SuperTabItem11"
        Me.SuperTabItem11.Tag = "마"
        Me.SuperTabItem11.Text = "마"
        '
        'SuperTabItem12
        '
        Me.SuperTabItem12.GlobalItem = False
        Me.SuperTabItem12.Name = "SuperTabItem12"
        Me.SuperTabItem12.Tag = "바"
        Me.SuperTabItem12.Text = "바"
        '
        'SuperTabItem13
        '
        Me.SuperTabItem13.GlobalItem = False
        Me.SuperTabItem13.Name = "SuperTabItem13"
        Me.SuperTabItem13.Tag = "사"
        Me.SuperTabItem13.Text = "사"
        '
        'SuperTabItem14
        '
        Me.SuperTabItem14.GlobalItem = False
        Me.SuperTabItem14.Name = "SuperTabItem14"
        Me.SuperTabItem14.Tag = "아"
        Me.SuperTabItem14.Text = "아"
        '
        'SuperTabItem15
        '
        Me.SuperTabItem15.GlobalItem = False
        Me.SuperTabItem15.Name = "SuperTabItem15"
        Me.SuperTabItem15.Tag = "자"
        Me.SuperTabItem15.Text = "자"
        '
        'SuperTabItem18
        '
        Me.SuperTabItem18.GlobalItem = False
        Me.SuperTabItem18.Name = "SuperTabItem18"
        Me.SuperTabItem18.Tag = "차"
        Me.SuperTabItem18.Text = "차"
        '
        'SuperTabItem19
        '
        Me.SuperTabItem19.GlobalItem = False
        Me.SuperTabItem19.Name = "SuperTabItem19"
        Me.SuperTabItem19.Tag = "카"
        Me.SuperTabItem19.Text = "카"
        '
        'SuperTabItem20
        '
        Me.SuperTabItem20.GlobalItem = False
        Me.SuperTabItem20.Name = "SuperTabItem20"
        Me.SuperTabItem20.Tag = "타"
        Me.SuperTabItem20.Text = "타"
        '
        'SuperTabItem21
        '
        Me.SuperTabItem21.GlobalItem = False
        Me.SuperTabItem21.Name = "SuperTabItem21"
        Me.SuperTabItem21.Tag = "파"
        Me.SuperTabItem21.Text = "파"
        '
        'SuperTabItem22
        '
        Me.SuperTabItem22.GlobalItem = False
        Me.SuperTabItem22.Name = "SuperTabItem22"
        Me.SuperTabItem22.Tag = "하"
        Me.SuperTabItem22.Text = "하"
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx5.Controls.Add(Me.chk_Bigup)
        Me.PanelEx5.Controls.Add(Me.txt_SearchCode)
        Me.PanelEx5.Controls.Add(Me.chk_wechk)
        Me.PanelEx5.Controls.Add(Me.com_Gasan)
        Me.PanelEx5.Controls.Add(Me.com_Mcode)
        Me.PanelEx5.Controls.Add(Me.com_Hcode)
        Me.PanelEx5.Controls.Add(Me.com_SearchGubun)
        Me.PanelEx5.Controls.Add(Me.com_gubun)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(369, 51)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 11
        '
        'chk_Bigup
        '
        Me.chk_Bigup.AutoSize = True
        Me.chk_Bigup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Bigup.Location = New System.Drawing.Point(302, 26)
        Me.chk_Bigup.Name = "chk_Bigup"
        Me.chk_Bigup.Size = New System.Drawing.Size(66, 18)
        Me.chk_Bigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk_Bigup.TabIndex = 7
        Me.chk_Bigup.Text = "비급여"
        '
        'txt_SearchCode
        '
        Me.txt_SearchCode.Border.Class = "TextBoxBorder"
        Me.txt_SearchCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_SearchCode.Location = New System.Drawing.Point(87, 25)
        Me.txt_SearchCode.Name = "txt_SearchCode"
        Me.txt_SearchCode.PreventEnterBeep = True
        Me.txt_SearchCode.Size = New System.Drawing.Size(211, 21)
        Me.txt_SearchCode.TabIndex = 1
        '
        'chk_wechk
        '
        Me.chk_wechk.AutoSize = True
        Me.chk_wechk.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_wechk.Checked = True
        Me.chk_wechk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_wechk.CheckValue = "Y"
        Me.chk_wechk.Location = New System.Drawing.Point(302, 5)
        Me.chk_wechk.Name = "chk_wechk"
        Me.chk_wechk.Size = New System.Drawing.Size(53, 18)
        Me.chk_wechk.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk_wechk.TabIndex = 7
        Me.chk_wechk.Text = "원내"
        '
        'com_Gasan
        '
        Me.com_Gasan.DisplayMember = "Text"
        Me.com_Gasan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Gasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Gasan.FormattingEnabled = True
        Me.com_Gasan.ItemHeight = 16
        Me.com_Gasan.Location = New System.Drawing.Point(238, 3)
        Me.com_Gasan.Name = "com_Gasan"
        Me.com_Gasan.Size = New System.Drawing.Size(60, 22)
        Me.com_Gasan.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Gasan.TabIndex = 0
        '
        'com_Mcode
        '
        Me.com_Mcode.DisplayMember = "Text"
        Me.com_Mcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Mcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Mcode.DropDownWidth = 200
        Me.com_Mcode.FormattingEnabled = True
        Me.com_Mcode.ItemHeight = 16
        Me.com_Mcode.Location = New System.Drawing.Point(145, 3)
        Me.com_Mcode.Name = "com_Mcode"
        Me.com_Mcode.Size = New System.Drawing.Size(92, 22)
        Me.com_Mcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Mcode.TabIndex = 0
        '
        'com_Hcode
        '
        Me.com_Hcode.DisplayMember = "Text"
        Me.com_Hcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Hcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Hcode.DropDownWidth = 200
        Me.com_Hcode.FormattingEnabled = True
        Me.com_Hcode.ItemHeight = 16
        Me.com_Hcode.Location = New System.Drawing.Point(52, 3)
        Me.com_Hcode.Name = "com_Hcode"
        Me.com_Hcode.Size = New System.Drawing.Size(92, 22)
        Me.com_Hcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Hcode.TabIndex = 0
        '
        'com_SearchGubun
        '
        Me.com_SearchGubun.DisplayMember = "Text"
        Me.com_SearchGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_SearchGubun.FormattingEnabled = True
        Me.com_SearchGubun.ItemHeight = 15
        Me.com_SearchGubun.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4})
        Me.com_SearchGubun.Location = New System.Drawing.Point(2, 25)
        Me.com_SearchGubun.Name = "com_SearchGubun"
        Me.com_SearchGubun.Size = New System.Drawing.Size(84, 21)
        Me.com_SearchGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_SearchGubun.TabIndex = 0
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "코드"
        Me.ComboItem1.Value = "1"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "전산"
        Me.ComboItem2.Value = "2"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "명칭"
        Me.ComboItem3.Value = "3"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "영문명칭"
        '
        'com_gubun
        '
        Me.com_gubun.DisplayMember = "Text"
        Me.com_gubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_gubun.FormattingEnabled = True
        Me.com_gubun.ItemHeight = 15
        Me.com_gubun.Location = New System.Drawing.Point(2, 3)
        Me.com_gubun.Name = "com_gubun"
        Me.com_gubun.Size = New System.Drawing.Size(49, 21)
        Me.com_gubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_gubun.TabIndex = 0
        '
        'sprCode
        '
        Me.sprCode.AccessibleDescription = "sprCode, Sheet1, Row 0, Column 0, "
        Me.sprCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCode.Dock = System.Windows.Forms.DockStyle.Fill
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCode.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode.HorizontalScrollBar.Name = ""
        Me.sprCode.HorizontalScrollBar.Renderer = FlatScrollBarRenderer4
        Me.sprCode.Location = New System.Drawing.Point(37, 51)
        Me.sprCode.Name = "sprCode"
        Me.sprCode.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCode_Sheet1})
        Me.sprCode.Size = New System.Drawing.Size(332, 451)
        Me.sprCode.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprCode.TabIndex = 25
        Me.sprCode.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCode.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode.VerticalScrollBar.Name = ""
        Me.sprCode.VerticalScrollBar.Renderer = FlatScrollBarRenderer3
        '
        'sprCode_Sheet1
        '
        Me.sprCode_Sheet1.Reset()
        Me.sprCode_Sheet1.SheetName = "Sheet1"
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCode_Sheet1.ColumnCount = 21
        Me.sprCode_Sheet1.RowHeader.ColumnCount = 0
        Me.sprCode_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "전산코드"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "영문명칭"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "항"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "목"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "단가"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "퇴장"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "예외"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "급여"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "가산"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "적용일자"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "중지일자"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "분류"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "코드구분"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "원내"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "약품구분"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Etc2"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "진료실"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Etc3"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Etc4"
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.Columns.Get(0).CellType = TextCellType52
        Me.sprCode_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprCode_Sheet1.Columns.Get(0).Locked = True
        Me.sprCode_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprCode_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprCode_Sheet1.Columns.Get(1).CellType = TextCellType53
        Me.sprCode_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(1).Label = "전산코드"
        Me.sprCode_Sheet1.Columns.Get(1).Locked = True
        Me.sprCode_Sheet1.Columns.Get(1).Tag = "전산코드"
        Me.sprCode_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(1).Width = 67.0!
        Me.sprCode_Sheet1.Columns.Get(2).CellType = TextCellType54
        Me.sprCode_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprCode_Sheet1.Columns.Get(2).Locked = True
        Me.sprCode_Sheet1.Columns.Get(2).Tag = "명칭"
        Me.sprCode_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(2).Width = 193.0!
        Me.sprCode_Sheet1.Columns.Get(3).CellType = TextCellType55
        Me.sprCode_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(3).Label = "영문명칭"
        Me.sprCode_Sheet1.Columns.Get(3).Tag = "영문명칭"
        Me.sprCode_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(3).Width = 193.0!
        Me.sprCode_Sheet1.Columns.Get(4).CellType = TextCellType56
        Me.sprCode_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(4).Label = "항"
        Me.sprCode_Sheet1.Columns.Get(4).Locked = True
        Me.sprCode_Sheet1.Columns.Get(4).Tag = "항"
        Me.sprCode_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(4).Width = 29.0!
        Me.sprCode_Sheet1.Columns.Get(5).CellType = TextCellType57
        Me.sprCode_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(5).Label = "목"
        Me.sprCode_Sheet1.Columns.Get(5).Locked = True
        Me.sprCode_Sheet1.Columns.Get(5).Tag = "목"
        Me.sprCode_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(5).Width = 29.0!
        Me.sprCode_Sheet1.Columns.Get(6).CellType = TextCellType58
        Me.sprCode_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCode_Sheet1.Columns.Get(6).Label = "단가"
        Me.sprCode_Sheet1.Columns.Get(6).Locked = True
        Me.sprCode_Sheet1.Columns.Get(6).Tag = "단가"
        Me.sprCode_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(6).Width = 66.0!
        Me.sprCode_Sheet1.Columns.Get(7).CellType = TextCellType59
        Me.sprCode_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCode_Sheet1.Columns.Get(7).Label = "퇴장"
        Me.sprCode_Sheet1.Columns.Get(7).Locked = True
        Me.sprCode_Sheet1.Columns.Get(7).Tag = "퇴장"
        Me.sprCode_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(7).Width = 66.0!
        Me.sprCode_Sheet1.Columns.Get(8).CellType = TextCellType60
        Me.sprCode_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(8).Label = "예외"
        Me.sprCode_Sheet1.Columns.Get(8).Locked = True
        Me.sprCode_Sheet1.Columns.Get(8).Tag = "예외"
        Me.sprCode_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(8).Width = 36.0!
        Me.sprCode_Sheet1.Columns.Get(9).CellType = TextCellType61
        Me.sprCode_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(9).Label = "급여"
        Me.sprCode_Sheet1.Columns.Get(9).Locked = True
        Me.sprCode_Sheet1.Columns.Get(9).Tag = "급여"
        Me.sprCode_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(9).Width = 32.0!
        Me.sprCode_Sheet1.Columns.Get(10).CellType = TextCellType62
        Me.sprCode_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(10).Label = "가산"
        Me.sprCode_Sheet1.Columns.Get(10).Locked = True
        Me.sprCode_Sheet1.Columns.Get(10).Tag = "가산"
        Me.sprCode_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(10).Width = 37.0!
        Me.sprCode_Sheet1.Columns.Get(11).CellType = TextCellType63
        Me.sprCode_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(11).Label = "적용일자"
        Me.sprCode_Sheet1.Columns.Get(11).Locked = True
        Me.sprCode_Sheet1.Columns.Get(11).Tag = "적용일자"
        Me.sprCode_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(11).Width = 77.0!
        Me.sprCode_Sheet1.Columns.Get(12).CellType = TextCellType64
        Me.sprCode_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(12).Label = "중지일자"
        Me.sprCode_Sheet1.Columns.Get(12).Locked = True
        Me.sprCode_Sheet1.Columns.Get(12).Tag = "중지일자"
        Me.sprCode_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(12).Width = 77.0!
        Me.sprCode_Sheet1.Columns.Get(13).CellType = TextCellType65
        Me.sprCode_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(13).Label = "분류"
        Me.sprCode_Sheet1.Columns.Get(13).Locked = True
        Me.sprCode_Sheet1.Columns.Get(13).Tag = "분류"
        Me.sprCode_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(13).Width = 54.0!
        Me.sprCode_Sheet1.Columns.Get(14).CellType = TextCellType66
        Me.sprCode_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(14).Label = "코드구분"
        Me.sprCode_Sheet1.Columns.Get(14).Locked = True
        Me.sprCode_Sheet1.Columns.Get(14).Tag = "코드구분"
        Me.sprCode_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(14).Width = 33.0!
        Me.sprCode_Sheet1.Columns.Get(15).CellType = TextCellType67
        Me.sprCode_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(15).Label = "원내"
        Me.sprCode_Sheet1.Columns.Get(15).Locked = True
        Me.sprCode_Sheet1.Columns.Get(15).Tag = "원내"
        Me.sprCode_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(15).Width = 35.0!
        Me.sprCode_Sheet1.Columns.Get(16).CellType = TextCellType68
        Me.sprCode_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(16).Label = "약품구분"
        Me.sprCode_Sheet1.Columns.Get(16).Locked = True
        Me.sprCode_Sheet1.Columns.Get(16).Tag = "약품구분"
        Me.sprCode_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(16).Width = 33.0!
        Me.sprCode_Sheet1.Columns.Get(17).CellType = TextCellType69
        Me.sprCode_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(17).Label = "Etc2"
        Me.sprCode_Sheet1.Columns.Get(17).Locked = True
        Me.sprCode_Sheet1.Columns.Get(17).Tag = "Etc2"
        Me.sprCode_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(18).CellType = TextCellType70
        Me.sprCode_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(18).Label = "진료실"
        Me.sprCode_Sheet1.Columns.Get(18).Locked = True
        Me.sprCode_Sheet1.Columns.Get(18).Tag = "진료실"
        Me.sprCode_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(18).Width = 46.0!
        Me.sprCode_Sheet1.Columns.Get(19).CellType = TextCellType71
        Me.sprCode_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(19).Label = "Etc3"
        Me.sprCode_Sheet1.Columns.Get(19).Locked = True
        Me.sprCode_Sheet1.Columns.Get(19).Tag = "Etc3"
        Me.sprCode_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(19).Width = 113.0!
        Me.sprCode_Sheet1.Columns.Get(20).CellType = TextCellType72
        Me.sprCode_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(20).Label = "Etc4"
        Me.sprCode_Sheet1.Columns.Get(20).Locked = True
        Me.sprCode_Sheet1.Columns.Get(20).Tag = "Etc4"
        Me.sprCode_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprCode_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.sprCode_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprCode_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pop_menu
        '
        Me.pop_menu.AntiAlias = True
        Me.pop_menu.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.pop_menu.IsMaximized = False
        Me.pop_menu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.pop_bColor, Me.pop_jColor})
        Me.pop_menu.Location = New System.Drawing.Point(56, 238)
        Me.pop_menu.Name = "pop_menu"
        Me.pop_menu.Size = New System.Drawing.Size(256, 27)
        Me.pop_menu.Stretch = True
        Me.pop_menu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pop_menu.TabIndex = 26
        Me.pop_menu.TabStop = False
        Me.pop_menu.Text = "pop_menu"
        '
        'pop_bColor
        '
        Me.pop_bColor.AutoExpandOnClick = True
        Me.pop_bColor.Name = "pop_bColor"
        Me.pop_bColor.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_bPInformation, Me.ColorPickerDropDown1})
        Me.pop_bColor.Text = " 병동색지정"
        '
        'btn_bPInformation
        '
        Me.btn_bPInformation.Name = "btn_bPInformation"
        Me.btn_bPInformation.Text = "의약품정보조회"
        '
        'ColorPickerDropDown1
        '
        Me.ColorPickerDropDown1.Name = "ColorPickerDropDown1"
        Me.ColorPickerDropDown1.Text = "색지정"
        '
        'pop_jColor
        '
        Me.pop_jColor.AutoExpandOnClick = True
        Me.pop_jColor.Name = "pop_jColor"
        Me.pop_jColor.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_jJinchal_ys, Me.cp진료실색지정, Me.btn_jPInformation, Me.ColorPickerDropDown2})
        Me.pop_jColor.Text = "진료실색지정"
        '
        'btn_jJinchal_ys
        '
        Me.btn_jJinchal_ys.Name = "btn_jJinchal_ys"
        Me.btn_jJinchal_ys.Text = "진료실 약수가로 저장"
        '
        'cp진료실색지정
        '
        Me.cp진료실색지정.Name = "cp진료실색지정"
        Me.cp진료실색지정.Text = "진료실 색지정"
        '
        'btn_jPInformation
        '
        Me.btn_jPInformation.Name = "btn_jPInformation"
        Me.btn_jPInformation.Text = "의약품정보조회"
        '
        'ColorPickerDropDown2
        '
        Me.ColorPickerDropDown2.Name = "ColorPickerDropDown2"
        Me.ColorPickerDropDown2.Text = "색지정"
        '
        'frmYscodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 502)
        Me.Controls.Add(Me.pop_menu)
        Me.Controls.Add(Me.sprCode)
        Me.Controls.Add(Me.Tab_Schar)
        Me.Controls.Add(Me.PanelEx5)
        Me.Name = "frmYscodes"
        Me.Text = " "
        CType(Me.Tab_Schar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx5.PerformLayout()
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pop_menu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tab_Schar As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents SuperTabItem7 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem8 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem9 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem10 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem11 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem12 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem13 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem14 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem15 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem18 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem19 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem20 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem21 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem22 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents chk_Bigup As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Public WithEvents txt_SearchCode As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents com_Gasan As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_Mcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_Hcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_SearchGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_gubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents chk_wechk As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents sprCode As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCode_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pop_menu As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents pop_bColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_bPInformation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPickerDropDown1 As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents pop_jColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_jJinchal_ys As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cp진료실색지정 As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents btn_jPInformation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPickerDropDown2 As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
End Class
