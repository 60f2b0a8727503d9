<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm고혈압당뇨병참고사항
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm고혈압당뇨병참고사항))
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSeek = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpEymd = New System.Windows.Forms.DateTimePicker()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpSymd = New System.Windows.Forms.DateTimePicker()
        Me.시작일자 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlLeft = New DevExpress.XtraEditors.PanelControl()
        Me.sprBase = New FarPoint.Win.Spread.FpSpread()
        Me.sprBase_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlRight = New DevExpress.XtraEditors.PanelControl()
        Me.sprHbA1c = New FarPoint.Win.Spread.FpSpread()
        Me.sprHbA1c_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        CType(Me.sprBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBase_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        CType(Me.sprHbA1c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHbA1c_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.LabelControl3)
        Me.pnlTop.Controls.Add(Me.LabelControl2)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Controls.Add(Me.btnAdd)
        Me.pnlTop.Controls.Add(Me.btnSeek)
        Me.pnlTop.Controls.Add(Me.dtpEymd)
        Me.pnlTop.Controls.Add(Me.LabelControl1)
        Me.pnlTop.Controls.Add(Me.dtpSymd)
        Me.pnlTop.Controls.Add(Me.시작일자)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1104, 69)
        Me.pnlTop.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl3.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.Location = New System.Drawing.Point(351, 46)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(109, 20)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "HbA1c 검사결과"
        '
        'LabelControl2
        '
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelControl2.ImageOptions.Image = CType(resources.GetObject("LabelControl2.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl2.Location = New System.Drawing.Point(7, 46)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(73, 20)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = " 기초검사"
        '
        'btnExit
        '
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(1037, 9)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(57, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "종료"
        '
        'btnAdd
        '
        Me.btnAdd.ImageOptions.Image = CType(resources.GetObject("btnAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(931, 9)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(102, 24)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "참고사항추가"
        '
        'btnSeek
        '
        Me.btnSeek.ImageOptions.Image = CType(resources.GetObject("btnSeek.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeek.Location = New System.Drawing.Point(681, 10)
        Me.btnSeek.Name = "btnSeek"
        Me.btnSeek.Size = New System.Drawing.Size(61, 20)
        Me.btnSeek.TabIndex = 4
        Me.btnSeek.Text = "조회"
        '
        'dtpEymd
        '
        Me.dtpEymd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEymd.Location = New System.Drawing.Point(576, 10)
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(99, 21)
        Me.dtpEymd.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(521, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 12)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "종료일자"
        '
        'dtpSymd
        '
        Me.dtpSymd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSymd.Location = New System.Drawing.Point(402, 9)
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(99, 21)
        Me.dtpSymd.TabIndex = 1
        '
        '시작일자
        '
        Me.시작일자.Location = New System.Drawing.Point(347, 13)
        Me.시작일자.Name = "시작일자"
        Me.시작일자.Size = New System.Drawing.Size(48, 12)
        Me.시작일자.TabIndex = 0
        Me.시작일자.Text = "시작일자"
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.sprBase)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 69)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(349, 462)
        Me.pnlLeft.TabIndex = 1
        '
        'sprBase
        '
        Me.sprBase.AccessibleDescription = "sprBase, Sheet1, Row 0, Column 0"
        Me.sprBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBase.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBase.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprBase.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprBase.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBase.Location = New System.Drawing.Point(2, 2)
        Me.sprBase.Name = "sprBase"
        Me.sprBase.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBase_Sheet1})
        Me.sprBase.Size = New System.Drawing.Size(345, 458)
        Me.sprBase.TabIndex = 76
        Me.sprBase.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBase.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprBase.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprBase_Sheet1
        '
        Me.sprBase_Sheet1.Reset()
        Me.sprBase_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBase_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBase_Sheet1.ColumnCount = 5
        Me.sprBase_Sheet1.RowCount = 10
        Me.sprBase_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBase_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(0, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(1, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(1, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(1, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(1, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(2, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(2, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(2, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(2, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(3, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(3, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(3, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(3, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(4, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(4, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(4, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(4, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(5, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(5, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(5, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(5, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(6, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(6, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(6, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(6, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(7, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(7, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(7, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(7, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(8, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(8, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(8, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(8, 4).Value = ""
        Me.sprBase_Sheet1.Cells.Get(9, 1).Value = ""
        Me.sprBase_Sheet1.Cells.Get(9, 2).Value = ""
        Me.sprBase_Sheet1.Cells.Get(9, 3).Value = ""
        Me.sprBase_Sheet1.Cells.Get(9, 4).Value = ""
        Me.sprBase_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBase_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBase_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprBase_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "검사일자"
        Me.sprBase_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "시간"
        Me.sprBase_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "혈압1"
        Me.sprBase_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "혈압2"
        Me.sprBase_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBase_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprBase_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(0).Label = "C"
        Me.sprBase_Sheet1.Columns.Get(0).Locked = False
        Me.sprBase_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprBase_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(0).Width = 29.0!
        Me.sprBase_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprBase_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(1).Label = "검사일자"
        Me.sprBase_Sheet1.Columns.Get(1).Locked = True
        Me.sprBase_Sheet1.Columns.Get(1).Tag = "검사일자"
        Me.sprBase_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(1).Width = 78.0!
        Me.sprBase_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprBase_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(2).Label = "시간"
        Me.sprBase_Sheet1.Columns.Get(2).Locked = True
        Me.sprBase_Sheet1.Columns.Get(2).Tag = "시간"
        Me.sprBase_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(2).Width = 44.0!
        Me.sprBase_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprBase_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(3).Label = "혈압1"
        Me.sprBase_Sheet1.Columns.Get(3).Locked = True
        Me.sprBase_Sheet1.Columns.Get(3).Tag = "혈압1"
        Me.sprBase_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBase_Sheet1.Columns.Get(3).Width = 68.0!
        Me.sprBase_Sheet1.Columns.Get(4).CellType = TextCellType2
        Me.sprBase_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBase_Sheet1.Columns.Get(4).Label = "혈압2"
        Me.sprBase_Sheet1.Columns.Get(4).Locked = True
        Me.sprBase_Sheet1.Columns.Get(4).Tag = "혈압2"
        Me.sprBase_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBase_Sheet1.Columns.Get(4).Width = 68.0!
        Me.sprBase_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.DefaultStyle.Locked = False
        Me.sprBase_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBase_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBase_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprBase_Sheet1.Protect = True
        Me.sprBase_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBase_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBase_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBase_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBase_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '  Column header row heights must be loaded with R1C1 reference style
        Me.sprBase_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.sprHbA1c)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(349, 69)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(755, 462)
        Me.pnlRight.TabIndex = 2
        '
        'sprHbA1c
        '
        Me.sprHbA1c.AccessibleDescription = "sprHbA1c, Sheet1, Row 0, Column 0"
        Me.sprHbA1c.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHbA1c.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHbA1c.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer3.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer3.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprHbA1c.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprHbA1c.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprHbA1c.Location = New System.Drawing.Point(2, 2)
        Me.sprHbA1c.Name = "sprHbA1c"
        Me.sprHbA1c.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHbA1c_Sheet1})
        Me.sprHbA1c.Size = New System.Drawing.Size(751, 458)
        Me.sprHbA1c.TabIndex = 77
        Me.sprHbA1c.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHbA1c.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer4.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer4.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprHbA1c.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        '
        'sprHbA1c_Sheet1
        '
        Me.sprHbA1c_Sheet1.Reset()
        Me.sprHbA1c_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprHbA1c_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHbA1c_Sheet1.ColumnCount = 8
        Me.sprHbA1c_Sheet1.RowCount = 10
        Me.sprHbA1c_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHbA1c_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(0, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(1, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(1, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(1, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(1, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(2, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(2, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(2, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(2, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(3, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(3, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(3, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(3, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(4, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(4, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(4, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(4, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(5, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(5, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(5, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(5, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(6, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(6, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(6, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(6, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(7, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(7, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(7, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(7, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(8, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(8, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(8, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(8, 7).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(9, 1).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(9, 2).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(9, 3).Value = ""
        Me.sprHbA1c_Sheet1.Cells.Get(9, 7).Value = ""
        Me.sprHbA1c_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHbA1c_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "검사일자"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "코드"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "서브코드"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "검사명칭"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "검사결과"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "단위"
        Me.sprHbA1c_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "정상범위"
        Me.sprHbA1c_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHbA1c_Sheet1.Columns.Get(0).CellType = CheckBoxCellType2
        Me.sprHbA1c_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(0).Label = "C"
        Me.sprHbA1c_Sheet1.Columns.Get(0).Locked = False
        Me.sprHbA1c_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprHbA1c_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(0).Width = 29.0!
        Me.sprHbA1c_Sheet1.Columns.Get(1).CellType = TextCellType3
        Me.sprHbA1c_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(1).Label = "검사일자"
        Me.sprHbA1c_Sheet1.Columns.Get(1).Locked = True
        Me.sprHbA1c_Sheet1.Columns.Get(1).Tag = "검사일자"
        Me.sprHbA1c_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(1).Width = 78.0!
        Me.sprHbA1c_Sheet1.Columns.Get(2).CellType = TextCellType4
        Me.sprHbA1c_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHbA1c_Sheet1.Columns.Get(2).Label = "코드"
        Me.sprHbA1c_Sheet1.Columns.Get(2).Locked = True
        Me.sprHbA1c_Sheet1.Columns.Get(2).Tag = "코드"
        Me.sprHbA1c_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(2).Width = 87.0!
        Me.sprHbA1c_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprHbA1c_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHbA1c_Sheet1.Columns.Get(3).Label = "서브코드"
        Me.sprHbA1c_Sheet1.Columns.Get(3).Locked = True
        Me.sprHbA1c_Sheet1.Columns.Get(3).Tag = "서브코드"
        Me.sprHbA1c_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHbA1c_Sheet1.Columns.Get(4).Label = "검사명칭"
        Me.sprHbA1c_Sheet1.Columns.Get(4).Tag = "검사명칭"
        Me.sprHbA1c_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(4).Width = 164.0!
        Me.sprHbA1c_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHbA1c_Sheet1.Columns.Get(5).Label = "검사결과"
        Me.sprHbA1c_Sheet1.Columns.Get(5).Tag = "검사결과"
        Me.sprHbA1c_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(5).Width = 105.0!
        Me.sprHbA1c_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHbA1c_Sheet1.Columns.Get(6).Label = "단위"
        Me.sprHbA1c_Sheet1.Columns.Get(6).Tag = "단위"
        Me.sprHbA1c_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(6).Width = 65.0!
        Me.sprHbA1c_Sheet1.Columns.Get(7).CellType = TextCellType5
        Me.sprHbA1c_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHbA1c_Sheet1.Columns.Get(7).Label = "정상범위"
        Me.sprHbA1c_Sheet1.Columns.Get(7).Locked = True
        Me.sprHbA1c_Sheet1.Columns.Get(7).Tag = "정상범위"
        Me.sprHbA1c_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHbA1c_Sheet1.Columns.Get(7).Width = 105.0!
        Me.sprHbA1c_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.DefaultStyle.Locked = False
        Me.sprHbA1c_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHbA1c_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHbA1c_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprHbA1c_Sheet1.Protect = True
        Me.sprHbA1c_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHbA1c_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHbA1c_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHbA1c_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHbA1c_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '  Column header row heights must be loaded with R1C1 reference style
        Me.sprHbA1c_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frm고혈압당뇨병참고사항
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1104, 531)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm고혈압당뇨병참고사항"
        Me.Text = "고혈압, 당뇨병 참고사항 확인"
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.pnlLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.sprBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBase_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        CType(Me.sprHbA1c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHbA1c_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlRight As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpEymd As DateTimePicker
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpSymd As DateTimePicker
    Friend WithEvents 시작일자 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sprBase As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBase_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHbA1c As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHbA1c_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSeek As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
