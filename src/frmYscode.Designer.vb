<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYscode
    Inherits System.Windows.Forms.Form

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
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = CType(New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer(), FarPoint.Win.Spread.CellType.ColumnHeaderRenderer)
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
        Me.com_gubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.pop_menu = New DevComponents.DotNetBar.ContextMenuBar()
        Me.pop_bColor = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_bPInformation = New DevComponents.DotNetBar.ButtonItem()
        Me.ColorPickerDropDown1 = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.pop_jColor = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_jJinchal_ys = New DevComponents.DotNetBar.ButtonItem()
        Me.ColorPickerDropDown3 = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.btn_jPInformation = New DevComponents.DotNetBar.ButtonItem()
        Me.ColorPickerDropDown2 = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.sgc_YsList = New DevComponents.DotNetBar.SuperGrid.SuperGridControl()
        CType(Me.Tab_Schar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        CType(Me.pop_menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.PictureZoomEffect = False
        EnhancedRowHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer3.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.PictureZoomEffect = False
        EnhancedRowHeaderRenderer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.PictureZoomEffect = False
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer2.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.PictureZoomEffect = False
        EnhancedRowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer4.ZoomFactor = 1.0!
        '
        'Tab_Schar
        '
        Me.Tab_Schar.AutoSelectAttachedControl = False
        Me.Tab_Schar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Tab_Schar.ContainerControlProcessDialogKey = True
        '
        '
        '
        Me.Tab_Schar.ControlBox.CloseBox.Name = ""
        '
        '
        '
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
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        Me.chk_Bigup.Location = New System.Drawing.Point(298, 26)
        Me.chk_Bigup.Name = "chk_Bigup"
        Me.chk_Bigup.Size = New System.Drawing.Size(66, 18)
        Me.chk_Bigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Bigup.TabIndex = 7
        Me.chk_Bigup.Text = "비급여"
        '
        'txt_SearchCode
        '
        '
        '
        '
        Me.txt_SearchCode.Border.Class = "TextBoxBorder"
        Me.txt_SearchCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_SearchCode.Location = New System.Drawing.Point(88, 25)
        Me.txt_SearchCode.Name = "txt_SearchCode"
        Me.txt_SearchCode.PreventEnterBeep = True
        Me.txt_SearchCode.Size = New System.Drawing.Size(207, 21)
        Me.txt_SearchCode.TabIndex = 1
        '
        'chk_wechk
        '
        Me.chk_wechk.AutoSize = True
        Me.chk_wechk.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_wechk.Checked = True
        Me.chk_wechk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_wechk.CheckValue = "Y"
        Me.chk_wechk.Location = New System.Drawing.Point(298, 5)
        Me.chk_wechk.Name = "chk_wechk"
        Me.chk_wechk.Size = New System.Drawing.Size(53, 18)
        Me.chk_wechk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_wechk.TabIndex = 7
        Me.chk_wechk.Text = "원내"
        '
        'com_Gasan
        '
        Me.com_Gasan.DisplayMember = "Text"
        Me.com_Gasan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Gasan.FormattingEnabled = True
        Me.com_Gasan.ItemHeight = 15
        Me.com_Gasan.Location = New System.Drawing.Point(235, 3)
        Me.com_Gasan.Name = "com_Gasan"
        Me.com_Gasan.Size = New System.Drawing.Size(60, 21)
        Me.com_Gasan.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Gasan.TabIndex = 0
        '
        'com_Mcode
        '
        Me.com_Mcode.DisplayMember = "Text"
        Me.com_Mcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Mcode.DropDownWidth = 120
        Me.com_Mcode.FormattingEnabled = True
        Me.com_Mcode.ItemHeight = 15
        Me.com_Mcode.Location = New System.Drawing.Point(144, 3)
        Me.com_Mcode.Name = "com_Mcode"
        Me.com_Mcode.Size = New System.Drawing.Size(90, 21)
        Me.com_Mcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Mcode.TabIndex = 0
        '
        'com_Hcode
        '
        Me.com_Hcode.DisplayMember = "Text"
        Me.com_Hcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Hcode.DropDownWidth = 120
        Me.com_Hcode.FormattingEnabled = True
        Me.com_Hcode.ItemHeight = 15
        Me.com_Hcode.Location = New System.Drawing.Point(52, 3)
        Me.com_Hcode.Name = "com_Hcode"
        Me.com_Hcode.Size = New System.Drawing.Size(91, 21)
        Me.com_Hcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Hcode.TabIndex = 0
        '
        'com_SearchGubun
        '
        Me.com_SearchGubun.DisplayMember = "Text"
        Me.com_SearchGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_SearchGubun.FormattingEnabled = True
        Me.com_SearchGubun.ItemHeight = 15
        Me.com_SearchGubun.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.com_SearchGubun.Location = New System.Drawing.Point(2, 25)
        Me.com_SearchGubun.Name = "com_SearchGubun"
        Me.com_SearchGubun.Size = New System.Drawing.Size(85, 21)
        Me.com_SearchGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        'com_gubun
        '
        Me.com_gubun.DisplayMember = "Text"
        Me.com_gubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_gubun.FormattingEnabled = True
        Me.com_gubun.ItemHeight = 15
        Me.com_gubun.Location = New System.Drawing.Point(2, 3)
        Me.com_gubun.Name = "com_gubun"
        Me.com_gubun.Size = New System.Drawing.Size(49, 21)
        Me.com_gubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_gubun.TabIndex = 0
        '
        'pop_menu
        '
        Me.pop_menu.AntiAlias = True
        Me.pop_menu.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.pop_menu.IsMaximized = False
        Me.pop_menu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.pop_bColor, Me.pop_jColor})
        Me.pop_menu.Location = New System.Drawing.Point(70, 407)
        Me.pop_menu.Name = "pop_menu"
        Me.pop_menu.Size = New System.Drawing.Size(256, 27)
        Me.pop_menu.Stretch = True
        Me.pop_menu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pop_menu.TabIndex = 17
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
        Me.pop_jColor.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_jJinchal_ys, Me.ColorPickerDropDown3, Me.btn_jPInformation, Me.ColorPickerDropDown2})
        Me.pop_jColor.Text = "진료실색지정"
        '
        'btn_jJinchal_ys
        '
        Me.btn_jJinchal_ys.Name = "btn_jJinchal_ys"
        Me.btn_jJinchal_ys.Text = "진료실 약수가로 저장"
        '
        'ColorPickerDropDown3
        '
        Me.ColorPickerDropDown3.Name = "ColorPickerDropDown3"
        Me.ColorPickerDropDown3.Text = "진료실 색지정"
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
        'sgc_YsList
        '
        Me.sgc_YsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgc_YsList.FilterExprColors.SysFunction = System.Drawing.Color.DarkRed
        Me.sgc_YsList.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.sgc_YsList.Location = New System.Drawing.Point(37, 51)
        Me.sgc_YsList.Name = "sgc_YsList"
        '
        '
        '
        Me.sgc_YsList.PrimaryGrid.MouseEditMode = DevComponents.DotNetBar.SuperGrid.MouseEditMode.[Default]
        Me.sgc_YsList.PrimaryGrid.SelectionGranularity = DevComponents.DotNetBar.SuperGrid.SelectionGranularity.Row
        Me.sgc_YsList.PrimaryGrid.ShowRowHeaders = False
        Me.sgc_YsList.Size = New System.Drawing.Size(332, 451)
        Me.sgc_YsList.TabIndex = 21
        Me.sgc_YsList.Text = "SuperGridControl1"
        '
        'frmYscode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 502)
        Me.Controls.Add(Me.pop_menu)
        Me.Controls.Add(Me.sgc_YsList)
        Me.Controls.Add(Me.Tab_Schar)
        Me.Controls.Add(Me.PanelEx5)
        Me.Name = "frmYscode"
        Me.Text = " "
        CType(Me.Tab_Schar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx5.PerformLayout()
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
    Friend WithEvents pop_menu As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents pop_bColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_bPInformation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPickerDropDown1 As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents sgc_YsList As DevComponents.DotNetBar.SuperGrid.SuperGridControl
    Friend WithEvents pop_jColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_jJinchal_ys As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_jPInformation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPickerDropDown2 As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents ColorPickerDropDown3 As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents txt_SearchCode As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents com_Gasan As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_Mcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_Hcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_SearchGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents com_gubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents chk_wechk As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
