<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJinryoImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJinryoImage))
        Me.sprImg = New FarPoint.Win.Spread.FpSpread()
        Me.sprImg_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.cmbBrushSize = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.btnOpenFile = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSaveFile = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDeleteFile = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPen = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTextbox = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFont = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLine = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDot = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCircle = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSquare = New DevComponents.DotNetBar.ButtonItem()
        Me.btnColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.btn해상도 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLotateLeft = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLotateRight = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPrev = New DevComponents.DotNetBar.ButtonItem()
        Me.btnNext = New DevComponents.DotNetBar.ButtonItem()
        Me.pnlbody = New DevComponents.DotNetBar.PanelEx()
        Me.txt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_imgPath = New System.Windows.Forms.TextBox()
        Me.img_Chart = New System.Windows.Forms.PictureBox()
        Me.ctmsImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.해상도조절ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.sprImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprImg_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar1.SuspendLayout()
        Me.pnlbody.SuspendLayout()
        CType(Me.img_Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprImg
        '
        Me.sprImg.AccessibleDescription = "sprImg, Sheet1, Row 0, Column 0, "
        Me.sprImg.Dock = System.Windows.Forms.DockStyle.Left
        Me.sprImg.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprImg.HorizontalScrollBar.Name = ""
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprImg.HorizontalScrollBar.Renderer = CType(FlatScrollBarRenderer1, FarPoint.Win.Spread.IScrollBarRenderer)
        Me.sprImg.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprImg.Location = New System.Drawing.Point(0, 0)
        Me.sprImg.Name = "sprImg"
        Me.sprImg.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImg_Sheet1})
        Me.sprImg.Size = New System.Drawing.Size(211, 590)
        Me.sprImg.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprImg.TabIndex = 4
        Me.sprImg.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.sprImg.TabStripInsertTab = False
        Me.sprImg.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprImg.VerticalScrollBar.Name = ""
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprImg.VerticalScrollBar.Renderer = CType(FlatScrollBarRenderer2, FarPoint.Win.Spread.IScrollBarRenderer)
        Me.sprImg.SetActiveViewport(0, 1, 0)
        '
        'sprImg_Sheet1
        '
        Me.sprImg_Sheet1.Reset()
        Me.sprImg_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprImg_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprImg_Sheet1.ColumnCount = 5
        Me.sprImg_Sheet1.ColumnHeader.RowCount = 0
        Me.sprImg_Sheet1.RowCount = 0
        Me.sprImg_Sheet1.ActiveColumnIndex = -1
        Me.sprImg_Sheet1.ActiveRowIndex = -1
        Me.sprImg_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprImg_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprImg_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprImg_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprImg_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprImg_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprImg_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprImg_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.Columns.Get(0).Width = 170.0!
        Me.sprImg_Sheet1.Columns.Get(1).Locked = True
        Me.sprImg_Sheet1.Columns.Get(2).Locked = True
        Me.sprImg_Sheet1.Columns.Get(3).Locked = True
        Me.sprImg_Sheet1.Columns.Get(4).Locked = True
        Me.sprImg_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.DefaultStyle.Locked = False
        Me.sprImg_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprImg_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprImg_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprImg_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprImg_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprImg_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprImg_Sheet1.RowHeader.Columns.Get(0).Width = 20.0!
        Me.sprImg_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprImg_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprImg_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprImg_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprImg_Sheet1.SheetCornerStyle.Locked = False
        Me.sprImg_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprImg_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprImg_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Controls.Add(Me.cmbBrushSize)
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOpenFile, Me.btnSaveFile, Me.btnDeleteFile, Me.btnCancel, Me.btnPen, Me.btnTextbox, Me.btnFont, Me.btnLine, Me.btnDot, Me.btnCircle, Me.btnSquare, Me.btnColor, Me.ControlContainerItem1, Me.btn해상도, Me.btnLotateLeft, Me.btnLotateRight, Me.btnPrev, Me.btnNext})
        Me.Bar1.Location = New System.Drawing.Point(211, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(793, 29)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.Bar1.TabIndex = 42
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'cmbBrushSize
        '
        Me.cmbBrushSize.DisplayMember = "Text"
        Me.cmbBrushSize.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBrushSize.FormattingEnabled = True
        Me.cmbBrushSize.ItemHeight = 18
        Me.cmbBrushSize.Location = New System.Drawing.Point(381, 2)
        Me.cmbBrushSize.Name = "cmbBrushSize"
        Me.cmbBrushSize.Size = New System.Drawing.Size(57, 24)
        Me.cmbBrushSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.cmbBrushSize.TabIndex = 3
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Symbol = ChrW(&HF07C)
        Me.btnOpenFile.SymbolSize = 13.0!
        Me.btnOpenFile.Text = "ButtonItem9"
        '
        'btnSaveFile
        '
        Me.btnSaveFile.Name = "btnSaveFile"
        Me.btnSaveFile.Symbol = ChrW(&HF0C7)
        Me.btnSaveFile.SymbolSize = 13.0!
        Me.btnSaveFile.Text = "ButtonItem1"
        '
        'btnDeleteFile
        '
        Me.btnDeleteFile.Name = "btnDeleteFile"
        Me.btnDeleteFile.Symbol = ChrW(&HF014)
        Me.btnDeleteFile.SymbolSize = 13.0!
        Me.btnDeleteFile.Text = "ButtonItem2"
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 13.0!
        Me.btnCancel.Text = "ButtonItem3"
        '
        'btnPen
        '
        Me.btnPen.AutoCheckOnClick = True
        Me.btnPen.BeginGroup = True
        Me.btnPen.Name = "btnPen"
        Me.btnPen.Symbol = ChrW(&HF040)
        Me.btnPen.SymbolSize = 13.0!
        Me.btnPen.Text = "ButtonItem3"
        '
        'btnTextbox
        '
        Me.btnTextbox.AutoCheckOnClick = True
        Me.btnTextbox.Name = "btnTextbox"
        Me.btnTextbox.Symbol = ChrW(&HF035)
        Me.btnTextbox.SymbolSize = 13.0!
        Me.btnTextbox.Text = "ButtonItem5"
        '
        'btnFont
        '
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Symbol = ChrW(&HF031)
        Me.btnFont.SymbolSize = 13.0!
        Me.btnFont.Text = "ButtonItem7"
        '
        'btnLine
        '
        Me.btnLine.AutoCheckOnClick = True
        Me.btnLine.Name = "btnLine"
        Me.btnLine.Symbol = ChrW(&HF068)
        Me.btnLine.SymbolSize = 13.0!
        '
        'btnDot
        '
        Me.btnDot.AutoCheckOnClick = True
        Me.btnDot.Name = "btnDot"
        Me.btnDot.Symbol = ChrW(&HF141)
        Me.btnDot.SymbolSize = 13.0!
        '
        'btnCircle
        '
        Me.btnCircle.AutoCheckOnClick = True
        Me.btnCircle.Name = "btnCircle"
        Me.btnCircle.Symbol = "59446"
        Me.btnCircle.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnCircle.SymbolSize = 13.0!
        Me.btnCircle.Text = "ButtonItem6"
        '
        'btnSquare
        '
        Me.btnSquare.AutoCheckOnClick = True
        Me.btnSquare.Name = "btnSquare"
        Me.btnSquare.Symbol = "59445"
        Me.btnSquare.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnSquare.SymbolSize = 13.0!
        Me.btnSquare.Text = "ButtonItem7"
        '
        'btnColor
        '
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Symbol = ChrW(&HF04D)
        Me.btnColor.SymbolColor = System.Drawing.Color.Black
        Me.btnColor.SymbolSize = 13.0!
        '
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.AllowItemResize = False
        Me.ControlContainerItem1.Control = Me.cmbBrushSize
        Me.ControlContainerItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
        '
        'btn해상도
        '
        Me.btn해상도.Name = "btn해상도"
        Me.btn해상도.Symbol = ChrW(&HF066)
        Me.btn해상도.SymbolSize = 15.0!
        Me.btn해상도.Text = "ButtonItem1"
        Me.btn해상도.Tooltip = "해상도 조절"
        '
        'btnLotateLeft
        '
        Me.btnLotateLeft.Name = "btnLotateLeft"
        Me.btnLotateLeft.Symbol = ChrW(&HF0E2)
        Me.btnLotateLeft.SymbolSize = 15.0!
        Me.btnLotateLeft.Text = "ButtonItem1"
        Me.btnLotateLeft.Tooltip = "해상도 조절"
        '
        'btnLotateRight
        '
        Me.btnLotateRight.Name = "btnLotateRight"
        Me.btnLotateRight.Symbol = ChrW(&HF01E)
        Me.btnLotateRight.SymbolSize = 15.0!
        Me.btnLotateRight.Text = "ButtonItem1"
        Me.btnLotateRight.Tooltip = "해상도 조절"
        '
        'btnPrev
        '
        Me.btnPrev.BeginGroup = True
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Symbol = ChrW(&HF053)
        Me.btnPrev.SymbolColor = System.Drawing.Color.Blue
        Me.btnPrev.SymbolSize = 12.0!
        '
        'btnNext
        '
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Symbol = ChrW(&HF054)
        Me.btnNext.SymbolColor = System.Drawing.Color.Blue
        Me.btnNext.SymbolSize = 12.0!
        '
        'pnlbody
        '
        Me.pnlbody.AutoScroll = True
        Me.pnlbody.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlbody.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.pnlbody.Controls.Add(Me.txt)
        Me.pnlbody.Controls.Add(Me.txt_imgPath)
        Me.pnlbody.Controls.Add(Me.img_Chart)
        Me.pnlbody.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlbody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlbody.Location = New System.Drawing.Point(211, 29)
        Me.pnlbody.Name = "pnlbody"
        Me.pnlbody.Size = New System.Drawing.Size(793, 561)
        Me.pnlbody.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlbody.Style.BackColor1.Color = System.Drawing.Color.White
        Me.pnlbody.Style.BackColor2.Color = System.Drawing.Color.White
        Me.pnlbody.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlbody.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlbody.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlbody.Style.GradientAngle = 90
        Me.pnlbody.TabIndex = 43
        '
        'txt
        '
        '
        '
        '
        Me.txt.Border.Class = "TextBoxBorder"
        Me.txt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt.Location = New System.Drawing.Point(608, 30)
        Me.txt.Name = "txt"
        Me.txt.PreventEnterBeep = True
        Me.txt.Size = New System.Drawing.Size(100, 21)
        Me.txt.TabIndex = 2
        Me.txt.Visible = False
        '
        'txt_imgPath
        '
        Me.txt_imgPath.Location = New System.Drawing.Point(608, 3)
        Me.txt_imgPath.Name = "txt_imgPath"
        Me.txt_imgPath.Size = New System.Drawing.Size(100, 21)
        Me.txt_imgPath.TabIndex = 1
        Me.txt_imgPath.Visible = False
        '
        'img_Chart
        '
        Me.img_Chart.Location = New System.Drawing.Point(1, 1)
        Me.img_Chart.Name = "img_Chart"
        Me.img_Chart.Size = New System.Drawing.Size(100, 50)
        Me.img_Chart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.img_Chart.TabIndex = 0
        Me.img_Chart.TabStop = False
        '
        'ctmsImage
        '
        Me.ctmsImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.해상도조절ToolStripMenuItem})
        Me.ctmsImage.Name = "ctmsImage"
        Me.ctmsImage.Size = New System.Drawing.Size(139, 26)
        '
        '해상도조절ToolStripMenuItem
        '
        Me.해상도조절ToolStripMenuItem.Name = "해상도조절ToolStripMenuItem"
        Me.해상도조절ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.해상도조절ToolStripMenuItem.Text = "해상도 조절"
        '
        'frmJinryoImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 590)
        Me.Controls.Add(Me.pnlbody)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.sprImg)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJinryoImage"
        Me.Text = "frmJinryoImage"
        CType(Me.sprImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprImg_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar1.ResumeLayout(False)
        Me.pnlbody.ResumeLayout(False)
        Me.pnlbody.PerformLayout()
        CType(Me.img_Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsImage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprImg As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprImg_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnOpenFile As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTextbox As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCircle As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSquare As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnColor As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents pnlbody As DevComponents.DotNetBar.PanelEx
    Friend WithEvents img_Chart As PictureBox
    Friend WithEvents txt_imgPath As System.Windows.Forms.TextBox
    Friend WithEvents btnPrev As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnNext As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txt As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnLine As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDot As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbBrushSize As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ControlContainerItem1 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents btnFont As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ctmsImage As ContextMenuStrip
    Friend WithEvents 해상도조절ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btn해상도 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLotateLeft As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLotateRight As DevComponents.DotNetBar.ButtonItem
    Public WithEvents btnSaveFile As DevComponents.DotNetBar.ButtonItem
    Public WithEvents btnDeleteFile As DevComponents.DotNetBar.ButtonItem
End Class
