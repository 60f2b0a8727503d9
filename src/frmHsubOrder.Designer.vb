Imports DevComponents.DotNetBar

Partial Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.txt_Ghyul = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chk_Gchim7 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gchim0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Ghyul1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Ghyul0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txt_Hyul9 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Hyul5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Hyul2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Hyul4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Hyul1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Hyul3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Hyul0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chk_Hyul5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul7 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.com_Hyul8 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chk_Hyul9 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Hyul8 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txt_JarakChamgo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chk_Gusul3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gusul2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gusul1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gusul0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gumsa4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gumsa3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gumsa1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gumsa2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Gumsa0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Warm1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Warm2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Warm0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Sisul0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btn초기화 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn처방으로 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn상병조회 = New DevExpress.XtraEditors.SimpleButton()
        Me.grp침술 = New DevExpress.XtraEditors.GroupControl()
        Me.pnl경혈침술 = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.pnl기타침술 = New DevExpress.XtraEditors.PanelControl()
        Me.tab = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBuhangCode = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.sebuhangCount = New DevExpress.XtraEditors.SpinEdit()
        Me.btnCodeSave = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel4 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkBuhang0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBuhang1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkBuhang2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBuhang3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBuhang4 = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.tabp추나 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.sprChunaList = New FarPoint.Win.Spread.FpSpread()
        Me.sprChunaList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtChunaTotCnt = New DevExpress.XtraEditors.TextEdit()
        Me.chk특수추나 = New DevExpress.XtraEditors.CheckEdit()
        Me.chk복잡추나80 = New DevExpress.XtraEditors.CheckEdit()
        Me.chk복잡추나 = New DevExpress.XtraEditors.CheckEdit()
        Me.chk단순추나 = New DevExpress.XtraEditors.CheckEdit()
        Me.sprSelectOrder = New FarPoint.Win.Spread.FpSpread()
        Me.sprSelectOrder_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.grp침술, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp침술.SuspendLayout()
        CType(Me.pnl경혈침술, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl경혈침술.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.pnl기타침술, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl기타침술.SuspendLayout()
        CType(Me.tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.txtBuhangCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sebuhangCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel4.SuspendLayout()
        CType(Me.chkBuhang0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBuhang1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.chkBuhang2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBuhang3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBuhang4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.tabp추나.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.sprChunaList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChunaList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.txtChunaTotCnt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk특수추나.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk복잡추나80.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk복잡추나.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk단순추나.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSelectOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSelectOrder_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Ghyul
        '
        Me.txt_Ghyul.Border.Class = "TextBoxBorder"
        Me.txt_Ghyul.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Ghyul.ButtonCustom.Visible = True
        Me.txt_Ghyul.Location = New System.Drawing.Point(147, 22)
        Me.txt_Ghyul.Name = "txt_Ghyul"
        Me.txt_Ghyul.PreventEnterBeep = True
        Me.txt_Ghyul.Size = New System.Drawing.Size(187, 21)
        Me.txt_Ghyul.TabIndex = 4
        '
        'chk_Gchim7
        '
        Me.chk_Gchim7.AutoSize = True
        '
        '
        '
        Me.chk_Gchim7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim7.Location = New System.Drawing.Point(106, 39)
        Me.chk_Gchim7.Name = "chk_Gchim7"
        Me.chk_Gchim7.Size = New System.Drawing.Size(51, 18)
        Me.chk_Gchim7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim7.TabIndex = 0
        Me.chk_Gchim7.Tag = "3"
        Me.chk_Gchim7.Text = "온침"
        '
        'chk_Gchim6
        '
        Me.chk_Gchim6.AutoSize = True
        '
        '
        '
        Me.chk_Gchim6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim6.Location = New System.Drawing.Point(6, 39)
        Me.chk_Gchim6.Name = "chk_Gchim6"
        Me.chk_Gchim6.Size = New System.Drawing.Size(51, 18)
        Me.chk_Gchim6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim6.TabIndex = 0
        Me.chk_Gchim6.Tag = "3"
        Me.chk_Gchim6.Text = "화침"
        '
        'chk_Gchim5
        '
        Me.chk_Gchim5.AutoSize = True
        '
        '
        '
        Me.chk_Gchim5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim5.Location = New System.Drawing.Point(212, 22)
        Me.chk_Gchim5.Name = "chk_Gchim5"
        Me.chk_Gchim5.Size = New System.Drawing.Size(76, 18)
        Me.chk_Gchim5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim5.TabIndex = 0
        Me.chk_Gchim5.Tag = "2"
        Me.chk_Gchim5.Text = "체질침법"
        '
        'chk_Gchim4
        '
        Me.chk_Gchim4.AutoSize = True
        '
        '
        '
        Me.chk_Gchim4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim4.Location = New System.Drawing.Point(106, 22)
        Me.chk_Gchim4.Name = "chk_Gchim4"
        Me.chk_Gchim4.Size = New System.Drawing.Size(76, 18)
        Me.chk_Gchim4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim4.TabIndex = 0
        Me.chk_Gchim4.Tag = "2"
        Me.chk_Gchim4.Text = "오행침법"
        '
        'chk_Gchim3
        '
        Me.chk_Gchim3.AutoSize = True
        '
        '
        '
        Me.chk_Gchim3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim3.Location = New System.Drawing.Point(6, 22)
        Me.chk_Gchim3.Name = "chk_Gchim3"
        Me.chk_Gchim3.Size = New System.Drawing.Size(76, 18)
        Me.chk_Gchim3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim3.TabIndex = 0
        Me.chk_Gchim3.Tag = "2"
        Me.chk_Gchim3.Text = "사암침법"
        '
        'chk_Gchim2
        '
        Me.chk_Gchim2.AutoSize = True
        '
        '
        '
        Me.chk_Gchim2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim2.Location = New System.Drawing.Point(212, 5)
        Me.chk_Gchim2.Name = "chk_Gchim2"
        Me.chk_Gchim2.Size = New System.Drawing.Size(110, 18)
        Me.chk_Gchim2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim2.TabIndex = 0
        Me.chk_Gchim2.Tag = "1"
        Me.chk_Gchim2.Text = "산침술(산자법)"
        '
        'chk_Gchim1
        '
        Me.chk_Gchim1.AutoSize = True
        '
        '
        '
        Me.chk_Gchim1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim1.Location = New System.Drawing.Point(106, 5)
        Me.chk_Gchim1.Name = "chk_Gchim1"
        Me.chk_Gchim1.Size = New System.Drawing.Size(64, 18)
        Me.chk_Gchim1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim1.TabIndex = 0
        Me.chk_Gchim1.Tag = "1"
        Me.chk_Gchim1.Text = "도침술"
        '
        'chk_Gchim0
        '
        Me.chk_Gchim0.AutoSize = True
        '
        '
        '
        Me.chk_Gchim0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gchim0.Location = New System.Drawing.Point(6, 5)
        Me.chk_Gchim0.Name = "chk_Gchim0"
        Me.chk_Gchim0.Size = New System.Drawing.Size(64, 18)
        Me.chk_Gchim0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gchim0.TabIndex = 0
        Me.chk_Gchim0.Tag = "1"
        Me.chk_Gchim0.Text = "자락술"
        '
        'chk_Ghyul1
        '
        Me.chk_Ghyul1.AutoSize = True
        '
        '
        '
        Me.chk_Ghyul1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Ghyul1.Location = New System.Drawing.Point(68, 24)
        Me.chk_Ghyul1.Name = "chk_Ghyul1"
        Me.chk_Ghyul1.Size = New System.Drawing.Size(83, 18)
        Me.chk_Ghyul1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Ghyul1.TabIndex = 0
        Me.chk_Ghyul1.Tag = "40012"
        Me.chk_Ghyul1.Text = "2부위이상"
        '
        'chk_Ghyul0
        '
        Me.chk_Ghyul0.AutoSize = True
        '
        '
        '
        Me.chk_Ghyul0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Ghyul0.Location = New System.Drawing.Point(6, 24)
        Me.chk_Ghyul0.Name = "chk_Ghyul0"
        Me.chk_Ghyul0.Size = New System.Drawing.Size(58, 18)
        Me.chk_Ghyul0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Ghyul0.TabIndex = 0
        Me.chk_Ghyul0.Tag = "40011"
        Me.chk_Ghyul0.Text = "1부위"
        '
        'txt_Hyul9
        '
        Me.txt_Hyul9.BackColor = System.Drawing.Color.White
        Me.txt_Hyul9.Border.Class = "TextBoxBorder"
        Me.txt_Hyul9.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul9.ButtonCustom.Visible = True
        Me.txt_Hyul9.Location = New System.Drawing.Point(276, 114)
        Me.txt_Hyul9.Name = "txt_Hyul9"
        Me.txt_Hyul9.PreventEnterBeep = True
        Me.txt_Hyul9.ReadOnly = True
        Me.txt_Hyul9.Size = New System.Drawing.Size(95, 21)
        Me.txt_Hyul9.TabIndex = 5
        '
        'txt_Hyul5
        '
        Me.txt_Hyul5.BackColor = System.Drawing.Color.White
        Me.txt_Hyul5.Border.Class = "TextBoxBorder"
        Me.txt_Hyul5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul5.ButtonCustom.Visible = True
        Me.txt_Hyul5.Location = New System.Drawing.Point(236, 47)
        Me.txt_Hyul5.Name = "txt_Hyul5"
        Me.txt_Hyul5.PreventEnterBeep = True
        Me.txt_Hyul5.ReadOnly = True
        Me.txt_Hyul5.Size = New System.Drawing.Size(95, 21)
        Me.txt_Hyul5.TabIndex = 4
        '
        'txt_Hyul2
        '
        Me.txt_Hyul2.BackColor = System.Drawing.Color.White
        Me.txt_Hyul2.Border.Class = "TextBoxBorder"
        Me.txt_Hyul2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul2.ButtonCustom.Visible = True
        Me.txt_Hyul2.Location = New System.Drawing.Point(64, 47)
        Me.txt_Hyul2.Name = "txt_Hyul2"
        Me.txt_Hyul2.PreventEnterBeep = True
        Me.txt_Hyul2.ReadOnly = True
        Me.txt_Hyul2.Size = New System.Drawing.Size(101, 21)
        Me.txt_Hyul2.TabIndex = 4
        '
        'txt_Hyul4
        '
        Me.txt_Hyul4.BackColor = System.Drawing.Color.White
        Me.txt_Hyul4.Border.Class = "TextBoxBorder"
        Me.txt_Hyul4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul4.ButtonCustom.Visible = True
        Me.txt_Hyul4.Location = New System.Drawing.Point(236, 25)
        Me.txt_Hyul4.Name = "txt_Hyul4"
        Me.txt_Hyul4.PreventEnterBeep = True
        Me.txt_Hyul4.ReadOnly = True
        Me.txt_Hyul4.Size = New System.Drawing.Size(95, 21)
        Me.txt_Hyul4.TabIndex = 4
        '
        'txt_Hyul1
        '
        Me.txt_Hyul1.BackColor = System.Drawing.Color.White
        Me.txt_Hyul1.Border.Class = "TextBoxBorder"
        Me.txt_Hyul1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul1.ButtonCustom.Visible = True
        Me.txt_Hyul1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Hyul1.Location = New System.Drawing.Point(64, 25)
        Me.txt_Hyul1.Name = "txt_Hyul1"
        Me.txt_Hyul1.PreventEnterBeep = True
        Me.txt_Hyul1.ReadOnly = True
        Me.txt_Hyul1.Size = New System.Drawing.Size(101, 21)
        Me.txt_Hyul1.TabIndex = 4
        '
        'txt_Hyul3
        '
        Me.txt_Hyul3.BackColor = System.Drawing.Color.White
        Me.txt_Hyul3.Border.Class = "TextBoxBorder"
        Me.txt_Hyul3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul3.ButtonCustom.Visible = True
        Me.txt_Hyul3.Location = New System.Drawing.Point(236, 3)
        Me.txt_Hyul3.Name = "txt_Hyul3"
        Me.txt_Hyul3.PreventEnterBeep = True
        Me.txt_Hyul3.ReadOnly = True
        Me.txt_Hyul3.Size = New System.Drawing.Size(95, 21)
        Me.txt_Hyul3.TabIndex = 4
        '
        'txt_Hyul0
        '
        Me.txt_Hyul0.BackColor = System.Drawing.Color.White
        Me.txt_Hyul0.Border.Class = "TextBoxBorder"
        Me.txt_Hyul0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Hyul0.ButtonCustom.Visible = True
        Me.txt_Hyul0.Location = New System.Drawing.Point(64, 3)
        Me.txt_Hyul0.Name = "txt_Hyul0"
        Me.txt_Hyul0.PreventEnterBeep = True
        Me.txt_Hyul0.ReadOnly = True
        Me.txt_Hyul0.Size = New System.Drawing.Size(101, 21)
        Me.txt_Hyul0.TabIndex = 4
        '
        'chk_Hyul5
        '
        Me.chk_Hyul5.AutoSize = True
        '
        '
        '
        Me.chk_Hyul5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul5.Location = New System.Drawing.Point(174, 48)
        Me.chk_Hyul5.Name = "chk_Hyul5"
        Me.chk_Hyul5.Size = New System.Drawing.Size(64, 18)
        Me.chk_Hyul5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul5.TabIndex = 0
        Me.chk_Hyul5.Tag = "40080"
        Me.chk_Hyul5.Text = "투자법"
        '
        'chk_Hyul7
        '
        Me.chk_Hyul7.AutoSize = True
        '
        '
        '
        Me.chk_Hyul7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul7.Location = New System.Drawing.Point(174, 70)
        Me.chk_Hyul7.Name = "chk_Hyul7"
        Me.chk_Hyul7.Size = New System.Drawing.Size(88, 18)
        Me.chk_Hyul7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul7.TabIndex = 0
        Me.chk_Hyul7.Tag = "40100"
        Me.chk_Hyul7.Text = "레이저침술"
        '
        'chk_Hyul6
        '
        Me.chk_Hyul6.AutoSize = True
        '
        '
        '
        Me.chk_Hyul6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul6.Location = New System.Drawing.Point(3, 70)
        Me.chk_Hyul6.Name = "chk_Hyul6"
        Me.chk_Hyul6.Size = New System.Drawing.Size(76, 18)
        Me.chk_Hyul6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul6.TabIndex = 0
        Me.chk_Hyul6.Tag = "40092"
        Me.chk_Hyul6.Text = "전자침술"
        '
        'chk_Hyul2
        '
        Me.chk_Hyul2.AutoSize = True
        '
        '
        '
        Me.chk_Hyul2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul2.Location = New System.Drawing.Point(3, 47)
        Me.chk_Hyul2.Name = "chk_Hyul2"
        Me.chk_Hyul2.Size = New System.Drawing.Size(64, 18)
        Me.chk_Hyul2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul2.TabIndex = 0
        Me.chk_Hyul2.Tag = "40050"
        Me.chk_Hyul2.Text = "복강내"
        '
        'chk_Hyul4
        '
        Me.chk_Hyul4.AutoSize = True
        '
        '
        '
        Me.chk_Hyul4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul4.Location = New System.Drawing.Point(174, 27)
        Me.chk_Hyul4.Name = "chk_Hyul4"
        Me.chk_Hyul4.Size = New System.Drawing.Size(64, 18)
        Me.chk_Hyul4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul4.TabIndex = 0
        Me.chk_Hyul4.Tag = "40070"
        Me.chk_Hyul4.Text = "척추간"
        '
        'chk_Hyul1
        '
        Me.chk_Hyul1.AutoSize = True
        '
        '
        '
        Me.chk_Hyul1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul1.Location = New System.Drawing.Point(3, 25)
        Me.chk_Hyul1.Name = "chk_Hyul1"
        Me.chk_Hyul1.Size = New System.Drawing.Size(64, 18)
        Me.chk_Hyul1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul1.TabIndex = 0
        Me.chk_Hyul1.Tag = "40040"
        Me.chk_Hyul1.Text = "비강내"
        '
        'chk_Hyul3
        '
        Me.chk_Hyul3.AutoSize = True
        '
        '
        '
        Me.chk_Hyul3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul3.Location = New System.Drawing.Point(174, 5)
        Me.chk_Hyul3.Name = "chk_Hyul3"
        Me.chk_Hyul3.Size = New System.Drawing.Size(64, 18)
        Me.chk_Hyul3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul3.TabIndex = 0
        Me.chk_Hyul3.Tag = "40060"
        Me.chk_Hyul3.Text = "관절내"
        '
        'chk_Hyul0
        '
        Me.chk_Hyul0.AutoSize = True
        '
        '
        '
        Me.chk_Hyul0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul0.Location = New System.Drawing.Point(3, 3)
        Me.chk_Hyul0.Name = "chk_Hyul0"
        Me.chk_Hyul0.Size = New System.Drawing.Size(64, 18)
        Me.chk_Hyul0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul0.TabIndex = 0
        Me.chk_Hyul0.Tag = "40030"
        Me.chk_Hyul0.Text = "안와내"
        '
        'com_Hyul8
        '
        Me.com_Hyul8.DisplayMember = "Text"
        Me.com_Hyul8.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Hyul8.FormattingEnabled = True
        Me.com_Hyul8.ItemHeight = 17
        Me.com_Hyul8.Location = New System.Drawing.Point(81, 114)
        Me.com_Hyul8.Name = "com_Hyul8"
        Me.com_Hyul8.Size = New System.Drawing.Size(114, 23)
        Me.com_Hyul8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Hyul8.TabIndex = 1
        '
        'chk_Hyul9
        '
        Me.chk_Hyul9.AutoSize = True
        '
        '
        '
        Me.chk_Hyul9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul9.Location = New System.Drawing.Point(198, 117)
        Me.chk_Hyul9.Name = "chk_Hyul9"
        Me.chk_Hyul9.Size = New System.Drawing.Size(88, 18)
        Me.chk_Hyul9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul9.TabIndex = 0
        Me.chk_Hyul9.Tag = "40091"
        Me.chk_Hyul9.Text = "침전자극술"
        '
        'chk_Hyul8
        '
        Me.chk_Hyul8.AutoSize = True
        '
        '
        '
        Me.chk_Hyul8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Hyul8.Location = New System.Drawing.Point(11, 116)
        Me.chk_Hyul8.Name = "chk_Hyul8"
        Me.chk_Hyul8.Size = New System.Drawing.Size(76, 18)
        Me.chk_Hyul8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Hyul8.TabIndex = 0
        Me.chk_Hyul8.Tag = "40120"
        Me.chk_Hyul8.Text = "분구침술"
        '
        'txt_JarakChamgo
        '
        Me.txt_JarakChamgo.Border.Class = "TextBoxBorder"
        Me.txt_JarakChamgo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_JarakChamgo.Location = New System.Drawing.Point(143, 2)
        Me.txt_JarakChamgo.Name = "txt_JarakChamgo"
        Me.txt_JarakChamgo.PreventEnterBeep = True
        Me.txt_JarakChamgo.Size = New System.Drawing.Size(189, 21)
        Me.StackPanel4.SetStretched(Me.txt_JarakChamgo, True)
        Me.txt_JarakChamgo.TabIndex = 4
        '
        'chk_Gusul3
        '
        Me.chk_Gusul3.AutoSize = True
        Me.chk_Gusul3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk_Gusul3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gusul3.Location = New System.Drawing.Point(190, 40)
        Me.chk_Gusul3.Name = "chk_Gusul3"
        Me.chk_Gusul3.Size = New System.Drawing.Size(121, 18)
        Me.chk_Gusul3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gusul3.TabIndex = 0
        Me.chk_Gusul3.Tag = "40307"
        Me.chk_Gusul3.Text = "간접구-기기구술"
        '
        'chk_Gusul2
        '
        Me.chk_Gusul2.AutoSize = True
        Me.chk_Gusul2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk_Gusul2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gusul2.Location = New System.Drawing.Point(6, 40)
        Me.chk_Gusul2.Name = "chk_Gusul2"
        Me.chk_Gusul2.Size = New System.Drawing.Size(133, 18)
        Me.chk_Gusul2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gusul2.TabIndex = 0
        Me.chk_Gusul2.Tag = "40306"
        Me.chk_Gusul2.Text = "간접구-간접애주구"
        '
        'chk_Gusul1
        '
        Me.chk_Gusul1.AutoSize = True
        Me.chk_Gusul1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk_Gusul1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gusul1.Location = New System.Drawing.Point(190, 24)
        Me.chk_Gusul1.Name = "chk_Gusul1"
        Me.chk_Gusul1.Size = New System.Drawing.Size(108, 18)
        Me.chk_Gusul1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gusul1.TabIndex = 0
        Me.chk_Gusul1.Tag = "40305"
        Me.chk_Gusul1.Text = "직접구-반흔구"
        '
        'chk_Gusul0
        '
        Me.chk_Gusul0.AutoSize = True
        Me.chk_Gusul0.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk_Gusul0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gusul0.Location = New System.Drawing.Point(6, 24)
        Me.chk_Gusul0.Name = "chk_Gusul0"
        Me.chk_Gusul0.Size = New System.Drawing.Size(133, 18)
        Me.chk_Gusul0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gusul0.TabIndex = 0
        Me.chk_Gusul0.Tag = "40304"
        Me.chk_Gusul0.Text = "직접구-직접애주구"
        '
        'chk_Gumsa4
        '
        Me.chk_Gumsa4.AutoSize = True
        '
        '
        '
        Me.chk_Gumsa4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gumsa4.Location = New System.Drawing.Point(5, 57)
        Me.chk_Gumsa4.Name = "chk_Gumsa4"
        Me.chk_Gumsa4.Size = New System.Drawing.Size(158, 18)
        Me.chk_Gumsa4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gumsa4.TabIndex = 3
        Me.chk_Gumsa4.Tag = "20032"
        Me.chk_Gumsa4.Text = "경락기능검사-수양명경"
        '
        'chk_Gumsa3
        '
        Me.chk_Gumsa3.AutoSize = True
        '
        '
        '
        Me.chk_Gumsa3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gumsa3.Location = New System.Drawing.Point(186, 41)
        Me.chk_Gumsa3.Name = "chk_Gumsa3"
        Me.chk_Gumsa3.Size = New System.Drawing.Size(145, 18)
        Me.chk_Gumsa3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gumsa3.TabIndex = 3
        Me.chk_Gumsa3.Tag = "20031"
        Me.chk_Gumsa3.Text = "경락기능검사-양명경"
        '
        'chk_Gumsa1
        '
        Me.chk_Gumsa1.AutoSize = True
        '
        '
        '
        Me.chk_Gumsa1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gumsa1.Location = New System.Drawing.Point(186, 24)
        Me.chk_Gumsa1.Name = "chk_Gumsa1"
        Me.chk_Gumsa1.Size = New System.Drawing.Size(88, 18)
        Me.chk_Gumsa1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gumsa1.TabIndex = 3
        Me.chk_Gumsa1.Tag = "20020"
        Me.chk_Gumsa1.Text = "맥전도검사"
        '
        'chk_Gumsa2
        '
        Me.chk_Gumsa2.AutoSize = True
        '
        '
        '
        Me.chk_Gumsa2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gumsa2.Location = New System.Drawing.Point(5, 41)
        Me.chk_Gumsa2.Name = "chk_Gumsa2"
        Me.chk_Gumsa2.Size = New System.Drawing.Size(101, 18)
        Me.chk_Gumsa2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gumsa2.TabIndex = 3
        Me.chk_Gumsa2.Tag = "20030"
        Me.chk_Gumsa2.Text = "경락기능검사"
        '
        'chk_Gumsa0
        '
        Me.chk_Gumsa0.AutoSize = True
        '
        '
        '
        Me.chk_Gumsa0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Gumsa0.Location = New System.Drawing.Point(5, 24)
        Me.chk_Gumsa0.Name = "chk_Gumsa0"
        Me.chk_Gumsa0.Size = New System.Drawing.Size(88, 18)
        Me.chk_Gumsa0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Gumsa0.TabIndex = 3
        Me.chk_Gumsa0.Tag = "20010"
        Me.chk_Gumsa0.Text = "양도락검사"
        '
        'chk_Warm1
        '
        Me.chk_Warm1.AutoSize = True
        '
        '
        '
        Me.chk_Warm1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Warm1.Location = New System.Drawing.Point(175, 24)
        Me.chk_Warm1.Name = "chk_Warm1"
        Me.chk_Warm1.Size = New System.Drawing.Size(138, 18)
        Me.chk_Warm1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Warm1.TabIndex = 2
        Me.chk_Warm1.Tag = "40701"
        Me.chk_Warm1.Text = "경피적외선조사요법"
        '
        'chk_Warm2
        '
        Me.chk_Warm2.AutoSize = True
        '
        '
        '
        Me.chk_Warm2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Warm2.Location = New System.Drawing.Point(2, 40)
        Me.chk_Warm2.Name = "chk_Warm2"
        Me.chk_Warm2.Size = New System.Drawing.Size(125, 18)
        Me.chk_Warm2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Warm2.TabIndex = 3
        Me.chk_Warm2.Tag = "40702"
        Me.chk_Warm2.Text = "경피경근한냉요법"
        '
        'chk_Warm0
        '
        Me.chk_Warm0.AutoSize = True
        '
        '
        '
        Me.chk_Warm0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Warm0.Location = New System.Drawing.Point(2, 24)
        Me.chk_Warm0.Name = "chk_Warm0"
        Me.chk_Warm0.Size = New System.Drawing.Size(125, 18)
        Me.chk_Warm0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Warm0.TabIndex = 3
        Me.chk_Warm0.Tag = "40700"
        Me.chk_Warm0.Text = "경피경근온열요법"
        '
        'chk_Sisul0
        '
        Me.chk_Sisul0.AutoSize = True
        '
        '
        '
        Me.chk_Sisul0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Sisul0.Location = New System.Drawing.Point(5, 24)
        Me.chk_Sisul0.Name = "chk_Sisul0"
        Me.chk_Sisul0.Size = New System.Drawing.Size(258, 16)
        Me.chk_Sisul0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Sisul0.TabIndex = 3
        Me.chk_Sisul0.Tag = "40400"
        Me.chk_Sisul0.Text = "변증기술료 <b><font color=""#0A49FF"">(초진시 산정후 재진시 주1회)</font></b>"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btn초기화)
        Me.PanelControl1.Controls.Add(Me.btn처방으로)
        Me.PanelControl1.Controls.Add(Me.btn상병조회)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(361, 28)
        Me.PanelControl1.TabIndex = 25
        '
        'btn초기화
        '
        Me.btn초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn초기화.Location = New System.Drawing.Point(283, 3)
        Me.btn초기화.Name = "btn초기화"
        Me.btn초기화.Size = New System.Drawing.Size(75, 23)
        Me.btn초기화.TabIndex = 26
        Me.btn초기화.Text = "초기화"
        '
        'btn처방으로
        '
        Me.btn처방으로.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn처방으로.Location = New System.Drawing.Point(206, 3)
        Me.btn처방으로.Name = "btn처방으로"
        Me.btn처방으로.Size = New System.Drawing.Size(75, 23)
        Me.btn처방으로.TabIndex = 27
        Me.btn처방으로.Text = "처방으로"
        '
        'btn상병조회
        '
        Me.btn상병조회.Location = New System.Drawing.Point(3, 3)
        Me.btn상병조회.Name = "btn상병조회"
        Me.btn상병조회.Size = New System.Drawing.Size(75, 23)
        Me.btn상병조회.TabIndex = 28
        Me.btn상병조회.Text = "상병조회"
        '
        'grp침술
        '
        Me.grp침술.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp침술.Controls.Add(Me.pnl경혈침술)
        Me.grp침술.Controls.Add(Me.txt_Ghyul)
        Me.grp침술.Controls.Add(Me.chk_Ghyul0)
        Me.grp침술.Controls.Add(Me.chk_Ghyul1)
        Me.grp침술.Location = New System.Drawing.Point(3, 31)
        Me.grp침술.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.grp침술.Name = "grp침술"
        Me.grp침술.Size = New System.Drawing.Size(355, 111)
        Me.grp침술.TabIndex = 6
        Me.grp침술.Text = "경혈침술 (1일 외래-1회, 입원-2회 3종이내)"
        '
        'pnl경혈침술
        '
        Me.pnl경혈침술.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim7)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim0)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim6)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim1)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim5)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim2)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim4)
        Me.pnl경혈침술.Controls.Add(Me.chk_Gchim3)
        Me.pnl경혈침술.Location = New System.Drawing.Point(8, 48)
        Me.pnl경혈침술.Name = "pnl경혈침술"
        Me.pnl경혈침술.Size = New System.Drawing.Size(339, 59)
        Me.pnl경혈침술.TabIndex = 5
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.com_Hyul8)
        Me.GroupControl1.Controls.Add(Me.txt_Hyul9)
        Me.GroupControl1.Controls.Add(Me.chk_Hyul8)
        Me.GroupControl1.Controls.Add(Me.chk_Hyul9)
        Me.GroupControl1.Controls.Add(Me.pnl기타침술)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 144)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(355, 137)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "기타침술 (1일 외래 -1회, 입원 - 2회 3종이내"
        '
        'pnl기타침술
        '
        Me.pnl기타침술.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl기타침술.Controls.Add(Me.txt_Hyul5)
        Me.pnl기타침술.Controls.Add(Me.txt_Hyul4)
        Me.pnl기타침술.Controls.Add(Me.txt_Hyul3)
        Me.pnl기타침술.Controls.Add(Me.txt_Hyul2)
        Me.pnl기타침술.Controls.Add(Me.txt_Hyul1)
        Me.pnl기타침술.Controls.Add(Me.txt_Hyul0)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul0)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul3)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul1)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul4)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul2)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul6)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul5)
        Me.pnl기타침술.Controls.Add(Me.chk_Hyul7)
        Me.pnl기타침술.Location = New System.Drawing.Point(8, 24)
        Me.pnl기타침술.Name = "pnl기타침술"
        Me.pnl기타침술.Size = New System.Drawing.Size(339, 89)
        Me.pnl기타침술.TabIndex = 5
        '
        'tab
        '
        Me.tab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tab.Location = New System.Drawing.Point(3, 284)
        Me.tab.Name = "tab"
        Me.tab.SelectedTabPage = Me.XtraTabPage1
        Me.tab.Size = New System.Drawing.Size(355, 349)
        Me.tab.TabIndex = 35
        Me.tab.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.tabp추나})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(349, 322)
        Me.XtraTabPage1.Text = "구술/부항술"
        '
        'GroupControl9
        '
        Me.GroupControl9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl9.Controls.Add(Me.StackPanel2)
        Me.GroupControl9.Location = New System.Drawing.Point(7, 187)
        Me.GroupControl9.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(339, 61)
        Me.GroupControl9.TabIndex = 9
        Me.GroupControl9.Text = "부항컵"
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.LabelControl2)
        Me.StackPanel2.Controls.Add(Me.txtBuhangCode)
        Me.StackPanel2.Controls.Add(Me.LabelControl3)
        Me.StackPanel2.Controls.Add(Me.sebuhangCount)
        Me.StackPanel2.Controls.Add(Me.btnCodeSave)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.Location = New System.Drawing.Point(2, 21)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(335, 38)
        Me.StackPanel2.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(3, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(24, 12)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "코드"
        '
        'txtBuhangCode
        '
        Me.txtBuhangCode.Location = New System.Drawing.Point(33, 10)
        Me.txtBuhangCode.Name = "txtBuhangCode"
        Me.txtBuhangCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtBuhangCode.Size = New System.Drawing.Size(96, 18)
        Me.txtBuhangCode.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(135, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(24, 12)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "개수"
        '
        'sebuhangCount
        '
        Me.sebuhangCount.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sebuhangCount.Location = New System.Drawing.Point(165, 10)
        Me.sebuhangCount.Name = "sebuhangCount"
        Me.sebuhangCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sebuhangCount.Properties.IsFloatValue = False
        Me.sebuhangCount.Properties.MaskSettings.Set("mask", "N00")
        Me.sebuhangCount.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.sebuhangCount.Size = New System.Drawing.Size(39, 18)
        Me.sebuhangCount.TabIndex = 4
        '
        'btnCodeSave
        '
        Me.btnCodeSave.Appearance.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodeSave.Appearance.Options.UseFont = True
        Me.btnCodeSave.Location = New System.Drawing.Point(210, 9)
        Me.btnCodeSave.Name = "btnCodeSave"
        Me.btnCodeSave.Size = New System.Drawing.Size(112, 20)
        Me.btnCodeSave.TabIndex = 6
        Me.btnCodeSave.Text = "부항술별 코드저장"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.chk_Gusul3)
        Me.GroupControl2.Controls.Add(Me.chk_Gusul0)
        Me.GroupControl2.Controls.Add(Me.chk_Gusul2)
        Me.GroupControl2.Controls.Add(Me.chk_Gusul1)
        Me.GroupControl2.Location = New System.Drawing.Point(7, 4)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(339, 61)
        Me.GroupControl2.TabIndex = 7
        Me.GroupControl2.Text = "구술 (1일 외래-1회, 입원-2회 1종이내)"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.StackPanel4)
        Me.GroupControl3.Location = New System.Drawing.Point(7, 69)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(339, 49)
        Me.GroupControl3.TabIndex = 8
        Me.GroupControl3.Text = "자락관법"
        '
        'StackPanel4
        '
        Me.StackPanel4.Controls.Add(Me.chkBuhang0)
        Me.StackPanel4.Controls.Add(Me.chkBuhang1)
        Me.StackPanel4.Controls.Add(Me.txt_JarakChamgo)
        Me.StackPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel4.Location = New System.Drawing.Point(2, 21)
        Me.StackPanel4.Name = "StackPanel4"
        Me.StackPanel4.Size = New System.Drawing.Size(335, 26)
        Me.StackPanel4.TabIndex = 10
        '
        'chkBuhang0
        '
        Me.chkBuhang0.Location = New System.Drawing.Point(3, 3)
        Me.chkBuhang0.Name = "chkBuhang0"
        Me.chkBuhang0.Properties.AutoWidth = True
        Me.chkBuhang0.Properties.Caption = "1부위"
        Me.chkBuhang0.Properties.RadioGroupIndex = 1
        Me.chkBuhang0.Size = New System.Drawing.Size(52, 19)
        Me.chkBuhang0.TabIndex = 4
        Me.chkBuhang0.TabStop = False
        Me.chkBuhang0.Tag = "40312"
        '
        'chkBuhang1
        '
        Me.chkBuhang1.Location = New System.Drawing.Point(61, 3)
        Me.chkBuhang1.Name = "chkBuhang1"
        Me.chkBuhang1.Properties.AutoWidth = True
        Me.chkBuhang1.Properties.Caption = "2부위이상"
        Me.chkBuhang1.Properties.RadioGroupIndex = 1
        Me.chkBuhang1.Size = New System.Drawing.Size(76, 19)
        Me.chkBuhang1.TabIndex = 5
        Me.chkBuhang1.TabStop = False
        Me.chkBuhang1.Tag = "40313"
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.StackPanel3)
        Me.GroupControl4.Location = New System.Drawing.Point(7, 122)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(339, 61)
        Me.GroupControl4.TabIndex = 8
        Me.GroupControl4.Text = "건식부항"
        '
        'StackPanel3
        '
        Me.StackPanel3.Controls.Add(Me.chkBuhang2)
        Me.StackPanel3.Controls.Add(Me.chkBuhang3)
        Me.StackPanel3.Controls.Add(Me.chkBuhang4)
        Me.StackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel3.Location = New System.Drawing.Point(2, 21)
        Me.StackPanel3.Name = "StackPanel3"
        Me.StackPanel3.Size = New System.Drawing.Size(335, 38)
        Me.StackPanel3.TabIndex = 0
        '
        'chkBuhang2
        '
        Me.chkBuhang2.Location = New System.Drawing.Point(3, 9)
        Me.chkBuhang2.Name = "chkBuhang2"
        Me.chkBuhang2.Properties.AutoWidth = True
        Me.chkBuhang2.Properties.Caption = "유관법"
        Me.chkBuhang2.Properties.RadioGroupIndex = 1
        Me.chkBuhang2.Size = New System.Drawing.Size(58, 19)
        Me.chkBuhang2.TabIndex = 5
        Me.chkBuhang2.TabStop = False
        Me.chkBuhang2.Tag = "40321"
        '
        'chkBuhang3
        '
        Me.chkBuhang3.Location = New System.Drawing.Point(67, 9)
        Me.chkBuhang3.Name = "chkBuhang3"
        Me.chkBuhang3.Properties.AutoWidth = True
        Me.chkBuhang3.Properties.Caption = "섬관법"
        Me.chkBuhang3.Properties.RadioGroupIndex = 1
        Me.chkBuhang3.Size = New System.Drawing.Size(58, 19)
        Me.chkBuhang3.TabIndex = 6
        Me.chkBuhang3.TabStop = False
        Me.chkBuhang3.Tag = "40322"
        '
        'chkBuhang4
        '
        Me.chkBuhang4.Location = New System.Drawing.Point(131, 9)
        Me.chkBuhang4.Name = "chkBuhang4"
        Me.chkBuhang4.Properties.AutoWidth = True
        Me.chkBuhang4.Properties.Caption = "주관법"
        Me.chkBuhang4.Properties.RadioGroupIndex = 1
        Me.chkBuhang4.Size = New System.Drawing.Size(58, 19)
        Me.chkBuhang4.TabIndex = 7
        Me.chkBuhang4.TabStop = False
        Me.chkBuhang4.Tag = "40323"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(349, 322)
        Me.XtraTabPage2.Text = "기타시술/검사"
        '
        'GroupControl5
        '
        Me.GroupControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl5.Controls.Add(Me.GroupControl7)
        Me.GroupControl5.Controls.Add(Me.chk_Sisul0)
        Me.GroupControl5.Location = New System.Drawing.Point(7, 3)
        Me.GroupControl5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(339, 107)
        Me.GroupControl5.TabIndex = 9
        Me.GroupControl5.Text = "기타시술"
        '
        'GroupControl7
        '
        Me.GroupControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl7.Controls.Add(Me.chk_Warm1)
        Me.GroupControl7.Controls.Add(Me.chk_Warm0)
        Me.GroupControl7.Controls.Add(Me.chk_Warm2)
        Me.GroupControl7.Location = New System.Drawing.Point(6, 46)
        Me.GroupControl7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(328, 59)
        Me.GroupControl7.TabIndex = 11
        Me.GroupControl7.Text = "온냉경락요법 (1일 외래-1회, 입원-2회 1종이내)"
        '
        'GroupControl6
        '
        Me.GroupControl6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl6.Controls.Add(Me.chk_Gumsa4)
        Me.GroupControl6.Controls.Add(Me.chk_Gumsa0)
        Me.GroupControl6.Controls.Add(Me.chk_Gumsa3)
        Me.GroupControl6.Controls.Add(Me.chk_Gumsa2)
        Me.GroupControl6.Controls.Add(Me.chk_Gumsa1)
        Me.GroupControl6.Location = New System.Drawing.Point(7, 113)
        Me.GroupControl6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(339, 79)
        Me.GroupControl6.TabIndex = 10
        Me.GroupControl6.Text = "검사"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.sprSelectOrder)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(349, 322)
        Me.XtraTabPage3.Text = "선택항목"
        '
        'tabp추나
        '
        Me.tabp추나.Controls.Add(Me.GroupControl8)
        Me.tabp추나.Controls.Add(Me.chk특수추나)
        Me.tabp추나.Controls.Add(Me.chk복잡추나80)
        Me.tabp추나.Controls.Add(Me.chk복잡추나)
        Me.tabp추나.Controls.Add(Me.chk단순추나)
        Me.tabp추나.Name = "tabp추나"
        Me.tabp추나.Size = New System.Drawing.Size(349, 322)
        Me.tabp추나.Text = "추나"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.sprChunaList)
        Me.GroupControl8.Controls.Add(Me.StackPanel1)
        Me.GroupControl8.Location = New System.Drawing.Point(7, 53)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(221, 264)
        Me.GroupControl8.TabIndex = 5
        Me.GroupControl8.Text = "추나요법 목록"
        '
        'sprChunaList
        '
        Me.sprChunaList.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0"
        Me.sprChunaList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sprChunaList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprChunaList.FocusRenderer = FocusIndicatorRenderer1
        Me.sprChunaList.Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprChunaList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprChunaList.HorizontalScrollBar.Name = ""
        Me.sprChunaList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprChunaList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprChunaList.Location = New System.Drawing.Point(2, 49)
        Me.sprChunaList.Name = "sprChunaList"
        Me.sprChunaList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChunaList_Sheet1})
        Me.sprChunaList.Size = New System.Drawing.Size(217, 213)
        Me.sprChunaList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprChunaList.TabIndex = 4
        '
        'sprChunaList_Sheet1
        '
        Me.sprChunaList_Sheet1.Reset()
        Me.sprChunaList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprChunaList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChunaList_Sheet1.ColumnCount = 2
        Me.sprChunaList_Sheet1.RowCount = 1
        Me.sprChunaList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprChunaList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprChunaList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprChunaList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprChunaList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprChunaList_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprChunaList_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChunaList_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprChunaList_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprChunaList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprChunaList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수가코드"
        Me.sprChunaList_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprChunaList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprChunaList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprChunaList_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprChunaList_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChunaList_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprChunaList_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.Columns.Default.Width = 72.0!
        Me.sprChunaList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChunaList_Sheet1.Columns.Get(0).Label = "일자"
        Me.sprChunaList_Sheet1.Columns.Get(0).Locked = True
        Me.sprChunaList_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprChunaList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.Columns.Get(0).Width = 85.0!
        Me.sprChunaList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChunaList_Sheet1.Columns.Get(1).Label = "수가코드"
        Me.sprChunaList_Sheet1.Columns.Get(1).Locked = True
        Me.sprChunaList_Sheet1.Columns.Get(1).Tag = "수가코드"
        Me.sprChunaList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprChunaList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.DefaultStyle.Locked = False
        Me.sprChunaList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprChunaList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprChunaList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprChunaList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprChunaList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprChunaList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprChunaList_Sheet1.Protect = True
        Me.sprChunaList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChunaList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprChunaList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprChunaList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChunaList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprChunaList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprChunaList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChunaList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChunaList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.LabelControl1)
        Me.StackPanel1.Controls.Add(Me.txtChunaTotCnt)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StackPanel1.Location = New System.Drawing.Point(2, 21)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(217, 28)
        Me.StackPanel1.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(76, 12)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "총 치료 건수 :"
        '
        'txtChunaTotCnt
        '
        Me.txtChunaTotCnt.Location = New System.Drawing.Point(85, 5)
        Me.txtChunaTotCnt.Name = "txtChunaTotCnt"
        Me.txtChunaTotCnt.Properties.Appearance.Options.UseTextOptions = True
        Me.txtChunaTotCnt.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtChunaTotCnt.Properties.ReadOnly = True
        Me.txtChunaTotCnt.Size = New System.Drawing.Size(40, 18)
        Me.txtChunaTotCnt.TabIndex = 1
        '
        'chk특수추나
        '
        Me.chk특수추나.Location = New System.Drawing.Point(10, 31)
        Me.chk특수추나.Name = "chk특수추나"
        Me.chk특수추나.Properties.AutoWidth = True
        Me.chk특수추나.Properties.Caption = "특수(탈구)추나"
        Me.chk특수추나.Properties.RadioGroupIndex = 0
        Me.chk특수추나.Size = New System.Drawing.Size(104, 19)
        Me.chk특수추나.TabIndex = 3
        Me.chk특수추나.TabStop = False
        Me.chk특수추나.Tag = "00040730"
        '
        'chk복잡추나80
        '
        Me.chk복잡추나80.Location = New System.Drawing.Point(120, 31)
        Me.chk복잡추나80.Name = "chk복잡추나80"
        Me.chk복잡추나80.Properties.AutoWidth = True
        Me.chk복잡추나80.Properties.Caption = "복잡추나-본인부담률 80%"
        Me.chk복잡추나80.Properties.RadioGroupIndex = 0
        Me.chk복잡추나80.Size = New System.Drawing.Size(162, 19)
        Me.chk복잡추나80.TabIndex = 2
        Me.chk복잡추나80.TabStop = False
        Me.chk복잡추나80.Tag = "00040721"
        '
        'chk복잡추나
        '
        Me.chk복잡추나.Location = New System.Drawing.Point(120, 6)
        Me.chk복잡추나.Name = "chk복잡추나"
        Me.chk복잡추나.Properties.AutoWidth = True
        Me.chk복잡추나.Properties.Caption = "복잡추나"
        Me.chk복잡추나.Properties.RadioGroupIndex = 0
        Me.chk복잡추나.Size = New System.Drawing.Size(70, 19)
        Me.chk복잡추나.TabIndex = 1
        Me.chk복잡추나.TabStop = False
        Me.chk복잡추나.Tag = "00040720"
        '
        'chk단순추나
        '
        Me.chk단순추나.Location = New System.Drawing.Point(10, 6)
        Me.chk단순추나.Name = "chk단순추나"
        Me.chk단순추나.Properties.AutoWidth = True
        Me.chk단순추나.Properties.Caption = "단순추나"
        Me.chk단순추나.Properties.RadioGroupIndex = 0
        Me.chk단순추나.Size = New System.Drawing.Size(70, 19)
        Me.chk단순추나.TabIndex = 0
        Me.chk단순추나.TabStop = False
        Me.chk단순추나.Tag = "00040710"
        '
        'sprSelectOrder
        '
        Me.sprSelectOrder.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0"
        Me.sprSelectOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSelectOrder.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSelectOrder.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSelectOrder.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprSelectOrder.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprSelectOrder.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSelectOrder.Location = New System.Drawing.Point(0, 0)
        Me.sprSelectOrder.Name = "sprSelectOrder"
        Me.sprSelectOrder.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSelectOrder_Sheet1})
        Me.sprSelectOrder.Size = New System.Drawing.Size(349, 322)
        Me.sprSelectOrder.TabIndex = 0
        Me.sprSelectOrder.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSelectOrder.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprSelectOrder.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprSelectOrder_Sheet1
        '
        Me.sprSelectOrder_Sheet1.Reset()
        Me.sprSelectOrder_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSelectOrder_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSelectOrder_Sheet1.ColumnCount = 4
        Me.sprSelectOrder_Sheet1.RowCount = 1
        Me.sprSelectOrder_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprSelectOrder_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSelectOrder_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprSelectOrder_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelectOrder_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprSelectOrder_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "참고사항"
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 3).Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.sprSelectOrder_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprSelectOrder_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelectOrder_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprSelectOrder_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Default.Width = 72.0!
        Me.sprSelectOrder_Sheet1.Columns.Get(0).CellType = CheckBoxCellType4
        Me.sprSelectOrder_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSelectOrder_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Get(0).Label = "C"
        Me.sprSelectOrder_Sheet1.Columns.Get(0).Locked = False
        Me.sprSelectOrder_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprSelectOrder_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Get(0).Width = 18.0!
        Me.sprSelectOrder_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSelectOrder_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelectOrder_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSelectOrder_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprSelectOrder_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Get(1).Width = 87.0!
        Me.sprSelectOrder_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSelectOrder_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelectOrder_Sheet1.Columns.Get(2).Label = "참고사항"
        Me.sprSelectOrder_Sheet1.Columns.Get(2).Tag = "참고사항"
        Me.sprSelectOrder_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Get(2).Width = 102.0!
        Me.sprSelectOrder_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSelectOrder_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSelectOrder_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Get(3).Label = "코드"
        Me.sprSelectOrder_Sheet1.Columns.Get(3).Tag = "코드"
        Me.sprSelectOrder_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.Columns.Get(3).Width = 95.0!
        Me.sprSelectOrder_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.DefaultStyle.Locked = False
        Me.sprSelectOrder_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSelectOrder_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSelectOrder_Sheet1.Protect = True
        Me.sprSelectOrder_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSelectOrder_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSelectOrder_Sheet1.Rows.Default.Height = 26.0!
        Me.sprSelectOrder_Sheet1.Rows.Get(0).Height = 19.0!
        Me.sprSelectOrder_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelectOrder_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSelectOrder_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelectOrder_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmHsubOrder
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grp침술)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.tab)
        Me.DoubleBuffered = True
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "frmHsubOrder"
        Me.Size = New System.Drawing.Size(361, 635)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.grp침술, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp침술.ResumeLayout(False)
        Me.grp침술.PerformLayout()
        CType(Me.pnl경혈침술, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl경혈침술.ResumeLayout(False)
        Me.pnl경혈침술.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.pnl기타침술, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl기타침술.ResumeLayout(False)
        Me.pnl기타침술.PerformLayout()
        CType(Me.tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.txtBuhangCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sebuhangCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.StackPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel4.ResumeLayout(False)
        Me.StackPanel4.PerformLayout()
        CType(Me.chkBuhang0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBuhang1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        Me.StackPanel3.PerformLayout()
        CType(Me.chkBuhang2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBuhang3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBuhang4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.tabp추나.ResumeLayout(False)
        Me.tabp추나.PerformLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.sprChunaList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChunaList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.txtChunaTotCnt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk특수추나.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk복잡추나80.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk복잡추나.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk단순추나.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSelectOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSelectOrder_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
