<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChamgoAdd
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(ChamgoAdd))
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim GcTextBoxCellType1 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dteYm = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtChart = New DevExpress.XtraEditors.TextEdit()
        Me.txtSuname = New DevExpress.XtraEditors.TextEdit()
        Me.txtSex = New DevExpress.XtraEditors.TextEdit()
        Me.txtBirthday = New DevExpress.XtraEditors.TextEdit()
        Me.txtYuhyung = New DevExpress.XtraEditors.TextEdit()
        Me.txtJinchal = New DevExpress.XtraEditors.TextEdit()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbBatchAdd = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spr = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chamgoEdit = New cspControls.ChamgoEdit()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi체크 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi체크취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi전체체크 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi전체체크취소 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.dteYm.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteYm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBirthday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYuhyung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJinchal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBatchAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.StackPanel1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(679, 31)
        Me.PanelControl1.TabIndex = 0
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.LabelControl1)
        Me.StackPanel1.Controls.Add(Me.dteYm)
        Me.StackPanel1.Controls.Add(Me.LabelControl2)
        Me.StackPanel1.Controls.Add(Me.txtChart)
        Me.StackPanel1.Controls.Add(Me.txtSuname)
        Me.StackPanel1.Controls.Add(Me.txtSex)
        Me.StackPanel1.Controls.Add(Me.txtBirthday)
        Me.StackPanel1.Controls.Add(Me.txtYuhyung)
        Me.StackPanel1.Controls.Add(Me.txtJinchal)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.StackPanel1.Location = New System.Drawing.Point(2, 2)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(649, 27)
        Me.StackPanel1.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.ImageOptions.SvgImageSize = New System.Drawing.Size(5, 5)
        Me.LabelControl1.Location = New System.Drawing.Point(3, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 12)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "조회년월"
        '
        'dteYm
        '
        Me.dteYm.EditValue = Nothing
        Me.dteYm.Location = New System.Drawing.Point(57, 4)
        Me.dteYm.Name = "dteYm"
        Me.dteYm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteYm.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteYm.Properties.DisplayFormat.FormatString = "yyyy년 M월"
        Me.dteYm.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dteYm.Properties.EditFormat.FormatString = "yyyy년 M월"
        Me.dteYm.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dteYm.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dteYm.Properties.MaskSettings.Set("mask", "Y")
        Me.dteYm.Size = New System.Drawing.Size(90, 18)
        Me.dteYm.TabIndex = 11
        '
        'LabelControl2
        '
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.SvgImageSize = New System.Drawing.Size(5, 5)
        Me.LabelControl2.Location = New System.Drawing.Point(153, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(48, 12)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "차트번호"
        '
        'txtChart
        '
        Me.txtChart.Location = New System.Drawing.Point(207, 4)
        Me.txtChart.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.Properties.Appearance.Options.UseTextOptions = True
        Me.txtChart.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtChart.Properties.ReadOnly = True
        Me.txtChart.Size = New System.Drawing.Size(83, 18)
        Me.txtChart.TabIndex = 8
        '
        'txtSuname
        '
        Me.txtSuname.Location = New System.Drawing.Point(292, 4)
        Me.txtSuname.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSuname.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtSuname.Properties.ReadOnly = True
        Me.txtSuname.Size = New System.Drawing.Size(83, 18)
        Me.txtSuname.TabIndex = 9
        '
        'txtSex
        '
        Me.txtSex.Location = New System.Drawing.Point(377, 4)
        Me.txtSex.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSex.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtSex.Properties.ReadOnly = True
        Me.txtSex.Size = New System.Drawing.Size(29, 18)
        Me.txtSex.TabIndex = 12
        '
        'txtBirthday
        '
        Me.txtBirthday.Location = New System.Drawing.Point(408, 4)
        Me.txtBirthday.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtBirthday.Name = "txtBirthday"
        Me.txtBirthday.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBirthday.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtBirthday.Properties.ReadOnly = True
        Me.txtBirthday.Size = New System.Drawing.Size(70, 18)
        Me.txtBirthday.TabIndex = 13
        '
        'txtYuhyung
        '
        Me.txtYuhyung.Location = New System.Drawing.Point(480, 4)
        Me.txtYuhyung.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtYuhyung.Name = "txtYuhyung"
        Me.txtYuhyung.Properties.Appearance.Options.UseTextOptions = True
        Me.txtYuhyung.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtYuhyung.Properties.ReadOnly = True
        Me.txtYuhyung.Size = New System.Drawing.Size(43, 18)
        Me.txtYuhyung.TabIndex = 14
        '
        'txtJinchal
        '
        Me.txtJinchal.Location = New System.Drawing.Point(525, 4)
        Me.txtJinchal.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtJinchal.Name = "txtJinchal"
        Me.txtJinchal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtJinchal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtJinchal.Properties.ReadOnly = True
        Me.txtJinchal.Size = New System.Drawing.Size(97, 18)
        Me.txtJinchal.TabIndex = 15
        '
        'btnSave
        '
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 34)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "저장"
        '
        'cmbBatchAdd
        '
        Me.cmbBatchAdd.Location = New System.Drawing.Point(3, 43)
        Me.cmbBatchAdd.Name = "cmbBatchAdd"
        Me.cmbBatchAdd.Properties.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.cmbBatchAdd.Properties.Appearance.Options.UseBackColor = True
        Me.cmbBatchAdd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBatchAdd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBatchAdd.Size = New System.Drawing.Size(95, 18)
        Me.cmbBatchAdd.TabIndex = 10
        '
        'spr
        '
        Me.spr.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0"
        Me.spr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr.HorizontalScrollBar.Name = ""
        Me.spr.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr.Location = New System.Drawing.Point(0, 144)
        Me.spr.Name = "spr"
        Me.spr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Sheet1})
        Me.spr.Size = New System.Drawing.Size(679, 421)
        Me.spr.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr.TabIndex = 3
        '
        'spr_Sheet1
        '
        Me.spr_Sheet1.Reset()
        Me.spr_Sheet1.SheetName = "Sheet1"
        Me.spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Sheet1.ColumnCount = 4
        Me.spr_Sheet1.ColumnHeader.RowCount = 2
        Me.spr_Sheet1.RowCount = 1
        Me.spr_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "C"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명세서 참고사항"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "코드"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "내용"
        Me.spr_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Sheet1.Columns.Get(0).Locked = True
        Me.spr_Sheet1.Columns.Get(0).Tag = "일자"
        Me.spr_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(0).Width = 80.0!
        CheckBoxCellType1.Picture.False = CType(resources.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed"), System.Drawing.Image)
        CheckBoxCellType1.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed"), System.Drawing.Image)
        Me.spr_Sheet1.Columns.Get(1).CellType = CheckBoxCellType1
        Me.spr_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Sheet1.Columns.Get(1).Locked = False
        Me.spr_Sheet1.Columns.Get(1).Tag = "C"
        Me.spr_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(1).Width = 20.0!
        Me.spr_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Sheet1.Columns.Get(2).Label = "코드"
        Me.spr_Sheet1.Columns.Get(2).Locked = True
        Me.spr_Sheet1.Columns.Get(2).Tag = "명세서코드"
        Me.spr_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GcTextBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(CType(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType1.ClearCollection = True
        GcTextBoxCellType1.Multiline = True
        GcTextBoxCellType1.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.spr_Sheet1.Columns.Get(3).CellType = GcTextBoxCellType1
        Me.spr_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Sheet1.Columns.Get(3).Label = "내용"
        Me.spr_Sheet1.Columns.Get(3).Locked = True
        Me.spr_Sheet1.Columns.Get(3).Tag = "명세서내용"
        Me.spr_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(3).Width = 463.0!
        Me.spr_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.DefaultStyle.Locked = False
        Me.spr_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.Protect = True
        Me.spr_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 141)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(679, 3)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chamgoEdit)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 110)
        Me.Panel1.TabIndex = 5
        '
        'chamgoEdit
        '
        Me.chamgoEdit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chamgoEdit.Appearance.Options.UseBackColor = True
        Me.chamgoEdit.Code = ""
        Me.chamgoEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chamgoEdit.Location = New System.Drawing.Point(0, 0)
        Me.chamgoEdit.Name = "chamgoEdit"
        Me.chamgoEdit.Size = New System.Drawing.Size(578, 110)
        Me.chamgoEdit.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.cmbBatchAdd)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(578, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(101, 110)
        Me.Panel2.TabIndex = 11
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(3, 70)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(95, 34)
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Text = "삭제"
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi체크, Me.tsmi체크취소, Me.ToolStripSeparator1, Me.tsmi전체체크, Me.tsmi전체체크취소})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(155, 98)
        '
        'tsmi체크
        '
        Me.tsmi체크.Name = "tsmi체크"
        Me.tsmi체크.Size = New System.Drawing.Size(154, 22)
        Me.tsmi체크.Text = "체크"
        '
        'tsmi체크취소
        '
        Me.tsmi체크취소.Name = "tsmi체크취소"
        Me.tsmi체크취소.Size = New System.Drawing.Size(154, 22)
        Me.tsmi체크취소.Text = "체크 취소"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(151, 6)
        '
        'tsmi전체체크
        '
        Me.tsmi전체체크.Name = "tsmi전체체크"
        Me.tsmi전체체크.Size = New System.Drawing.Size(154, 22)
        Me.tsmi전체체크.Text = "전체 체크"
        '
        'tsmi전체체크취소
        '
        Me.tsmi전체체크취소.Name = "tsmi전체체크취소"
        Me.tsmi전체체크취소.Size = New System.Drawing.Size(154, 22)
        Me.tsmi전체체크취소.Text = "전체 체크 취소"
        '
        'ChamgoAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.spr)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "ChamgoAdd"
        Me.Size = New System.Drawing.Size(679, 565)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.dteYm.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteYm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBirthday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYuhyung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJinchal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBatchAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtChart As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSuname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dteYm As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtSex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBirthday As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtYuhyung As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtJinchal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spr As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbBatchAdd As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As Panel
    Friend WithEvents chamgoEdit As cspControls.ChamgoEdit
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ctms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi체크 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi체크취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmi전체체크 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi전체체크취소 As System.Windows.Forms.ToolStripMenuItem
End Class
