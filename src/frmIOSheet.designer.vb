Partial Class frmIOSheet
    Inherits System.Windows.Forms.UserControl

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim InputMap1 As FarPoint.Win.Spread.InputMap
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIOSheet))
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim InputMap2 As FarPoint.Win.Spread.InputMap
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.InputPanel = New System.Windows.Forms.Panel
        Me.sprIO = New FarPoint.Win.Spread.FpSpread
        Me.sprIO_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblDay = New DevComponents.DotNetBar.LabelX
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.txtWater = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFluid = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGigan = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.lblPrevGigan = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.lblHistory = New DevComponents.DotNetBar.LabelX
        Me.sprIOHistory = New FarPoint.Win.Spread.FpSpread
        Me.sprIOHistory_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ctmsDel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.줄삭제 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsBtn_Etc내용등록 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsBtn_Fulid종류등록 = New System.Windows.Forms.ToolStripMenuItem
        Me.Diet종류등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        InputMap1 = New FarPoint.Win.Spread.InputMap
        InputMap2 = New FarPoint.Win.Spread.InputMap
        Me.InputPanel.SuspendLayout()
        CType(Me.sprIO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIO_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprIOHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIOHistory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsDel.SuspendLayout()
        Me.SuspendLayout()
        '
        'InputPanel
        '
        Me.InputPanel.Controls.Add(Me.sprIO)
        Me.InputPanel.Controls.Add(Me.lblDay)
        Me.InputPanel.Controls.Add(Me.PanelEx1)
        Me.InputPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.InputPanel.Location = New System.Drawing.Point(0, 0)
        Me.InputPanel.Name = "pnlIn"
        Me.InputPanel.Size = New System.Drawing.Size(898, 195)
        Me.InputPanel.TabIndex = 69
        '
        'sprIO
        '
        Me.sprIO.AccessibleDescription = "sprIO, Sheet1, Row 0, Column 0"
        Me.sprIO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIO.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprIO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIO.EditModeReplace = True
        Me.sprIO.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIO.Location = New System.Drawing.Point(25, 27)
        Me.sprIO.Name = "sprIO"
        Me.sprIO.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIO_Sheet1})
        Me.sprIO.Size = New System.Drawing.Size(873, 168)
        Me.sprIO.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprIO.TabIndex = 80
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.sprIO.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap1)
        '
        'sprIO_Sheet1
        '
        Me.sprIO_Sheet1.Reset()
        Me.sprIO_Sheet1.SheetName = "Sheet1"
        Me.sprIO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIO_Sheet1.ColumnCount = 32
        Me.sprIO_Sheet1.ColumnHeader.RowCount = 4
        Me.sprIO_Sheet1.RowCount = 1
        Me.sprIO_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprIO_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIO_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIO_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIO_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "구분"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "시간"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "작성자"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 14
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Intake"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 18).ColumnSpan = 8
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Output"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 26).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "Username"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 27).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "Auto"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 28).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "입력일시"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 29).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "일괄"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 30).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = "일괄입력시간"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 31).RowSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "반복여부"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 4).ColumnSpan = 9
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Oral/L-Tube/NPO"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 13).ColumnSpan = 3
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 13).RowSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "Fluid"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 16).ColumnSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 16).RowSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "Total"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 18).ColumnSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 18).RowSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "Urine"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 20).ColumnSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 20).RowSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = "Stool"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 22).RowSpan = 3
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 22).Value = "Vomit"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 23).RowSpan = 3
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 23).Value = "Etc."
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 24).RowSpan = 3
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 24).Value = "Total"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 25).RowSpan = 3
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(1, 25).Value = "비고"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 4).RowSpan = 2
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "종류"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 5).ColumnSpan = 4
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "Diet"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = "Water"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 10).ColumnSpan = 3
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(2, 10).Value = "Etc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 5).Value = "g"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 6).Value = "dietcc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 7).Value = "kcal"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 8).Value = "종류"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 9).Value = "cc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 10).Value = "내용"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 11).Value = "cc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 12).Value = "kcal"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 13).Value = "종류"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 14).Value = "cc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 15).Value = "kcal"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 16).Value = "cc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 17).Value = "kcal"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 18).Value = "횟수"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 19).Value = "cc"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 20).Value = "횟수"
        Me.sprIO_Sheet1.ColumnHeader.Cells.Get(3, 21).Value = "cc"
        Me.sprIO_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIO_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        Me.sprIO_Sheet1.ColumnHeader.Rows.Get(1).Height = 16.0!
        Me.sprIO_Sheet1.ColumnHeader.Rows.Get(2).Height = 16.0!
        Me.sprIO_Sheet1.ColumnHeader.Rows.Get(3).Height = 16.0!
        Me.sprIO_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprIO_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(0).Locked = True
        Me.sprIO_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprIO_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprIO_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprIO_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(1).Locked = False
        Me.sprIO_Sheet1.Columns.Get(1).Tag = "구분"
        Me.sprIO_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(1).Width = 30.0!
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2024, 12, 30, 9, 10, 12, 0)
        DateTimeCellType1.UserDefinedFormat = "HH:mm"
        Me.sprIO_Sheet1.Columns.Get(2).CellType = DateTimeCellType1
        Me.sprIO_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(2).Locked = False
        Me.sprIO_Sheet1.Columns.Get(2).Tag = "시간"
        Me.sprIO_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(2).Width = 40.0!
        Me.sprIO_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprIO_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIO_Sheet1.Columns.Get(3).Locked = False
        Me.sprIO_Sheet1.Columns.Get(3).Tag = "작성자"
        Me.sprIO_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprIO_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(4).Locked = False
        Me.sprIO_Sheet1.Columns.Get(4).Tag = "종류"
        Me.sprIO_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(4).Width = 30.0!
        Me.sprIO_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(5).CellType = NumberCellType1
        Me.sprIO_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(5).Label = "g"
        Me.sprIO_Sheet1.Columns.Get(5).Locked = False
        Me.sprIO_Sheet1.Columns.Get(5).Tag = "Dietg"
        Me.sprIO_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(5).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(6).CellType = NumberCellType2
        Me.sprIO_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(6).Label = "dietcc"
        Me.sprIO_Sheet1.Columns.Get(6).Tag = "Dietcc"
        Me.sprIO_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(6).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999.0R
        NumberCellType3.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(7).CellType = NumberCellType3
        Me.sprIO_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(7).Label = "kcal"
        Me.sprIO_Sheet1.Columns.Get(7).Locked = False
        Me.sprIO_Sheet1.Columns.Get(7).Tag = "Dietkcal"
        Me.sprIO_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(7).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIO_Sheet1.Columns.Get(8).Label = "종류"
        Me.sprIO_Sheet1.Columns.Get(8).Tag = "Diet종류"
        Me.sprIO_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999.0R
        NumberCellType4.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(9).CellType = NumberCellType4
        Me.sprIO_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(9).Label = "cc"
        Me.sprIO_Sheet1.Columns.Get(9).Locked = False
        Me.sprIO_Sheet1.Columns.Get(9).Tag = "Watercc"
        Me.sprIO_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(9).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(10).CellType = TextCellType5
        Me.sprIO_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIO_Sheet1.Columns.Get(10).Label = "내용"
        Me.sprIO_Sheet1.Columns.Get(10).Locked = False
        Me.sprIO_Sheet1.Columns.Get(10).Tag = "Etc내용"
        Me.sprIO_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999.0R
        NumberCellType5.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(11).CellType = NumberCellType5
        Me.sprIO_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(11).Label = "cc"
        Me.sprIO_Sheet1.Columns.Get(11).Locked = False
        Me.sprIO_Sheet1.Columns.Get(11).Tag = "Etccc"
        Me.sprIO_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(11).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999.0R
        NumberCellType6.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(12).CellType = NumberCellType6
        Me.sprIO_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(12).Label = "kcal"
        Me.sprIO_Sheet1.Columns.Get(12).Locked = False
        Me.sprIO_Sheet1.Columns.Get(12).Tag = "Etckcal"
        Me.sprIO_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(12).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(13).CellType = TextCellType6
        Me.sprIO_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIO_Sheet1.Columns.Get(13).Label = "종류"
        Me.sprIO_Sheet1.Columns.Get(13).Locked = False
        Me.sprIO_Sheet1.Columns.Get(13).Tag = "Fluid종류"
        Me.sprIO_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(14).CellType = NumberCellType7
        Me.sprIO_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(14).Label = "cc"
        Me.sprIO_Sheet1.Columns.Get(14).Locked = False
        Me.sprIO_Sheet1.Columns.Get(14).Tag = "Fluidcc"
        Me.sprIO_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(14).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999.0R
        NumberCellType8.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(15).CellType = NumberCellType8
        Me.sprIO_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(15).Label = "kcal"
        Me.sprIO_Sheet1.Columns.Get(15).Locked = False
        Me.sprIO_Sheet1.Columns.Get(15).Tag = "Fluidkcal"
        Me.sprIO_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(15).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(16).CellType = TextCellType7
        Me.sprIO_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(16).Label = "cc"
        Me.sprIO_Sheet1.Columns.Get(16).Locked = True
        Me.sprIO_Sheet1.Columns.Get(16).Tag = "Totalcc"
        Me.sprIO_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(16).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(17).CellType = TextCellType8
        Me.sprIO_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(17).Label = "kcal"
        Me.sprIO_Sheet1.Columns.Get(17).Locked = True
        Me.sprIO_Sheet1.Columns.Get(17).Tag = "Totalkcal"
        Me.sprIO_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(17).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999.0R
        NumberCellType9.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(18).CellType = NumberCellType9
        Me.sprIO_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(18).Label = "횟수"
        Me.sprIO_Sheet1.Columns.Get(18).Locked = False
        Me.sprIO_Sheet1.Columns.Get(18).Tag = "Urine횟수"
        Me.sprIO_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(18).Width = 35.0!
        Me.sprIO_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        TextCellType9.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType9.MaxLength = 6
        Me.sprIO_Sheet1.Columns.Get(19).CellType = TextCellType9
        Me.sprIO_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(19).Label = "cc"
        Me.sprIO_Sheet1.Columns.Get(19).Locked = False
        Me.sprIO_Sheet1.Columns.Get(19).Tag = "Urinecc"
        Me.sprIO_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(19).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999.0R
        NumberCellType10.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(20).CellType = NumberCellType10
        Me.sprIO_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(20).Label = "횟수"
        Me.sprIO_Sheet1.Columns.Get(20).Locked = False
        Me.sprIO_Sheet1.Columns.Get(20).Tag = "Stool횟수"
        Me.sprIO_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(20).Width = 35.0!
        Me.sprIO_Sheet1.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999.0R
        NumberCellType11.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(21).CellType = NumberCellType11
        Me.sprIO_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(21).Label = "cc"
        Me.sprIO_Sheet1.Columns.Get(21).Tag = "Stool"
        Me.sprIO_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(21).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999.0R
        NumberCellType12.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(22).CellType = NumberCellType12
        Me.sprIO_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(22).Locked = False
        Me.sprIO_Sheet1.Columns.Get(22).Tag = "Vomit"
        Me.sprIO_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(22).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999.0R
        NumberCellType13.MinimumValue = 0.0R
        Me.sprIO_Sheet1.Columns.Get(23).CellType = NumberCellType13
        Me.sprIO_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(23).Locked = False
        Me.sprIO_Sheet1.Columns.Get(23).Tag = "Etc"
        Me.sprIO_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(23).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(24).CellType = TextCellType10
        Me.sprIO_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIO_Sheet1.Columns.Get(24).Locked = True
        Me.sprIO_Sheet1.Columns.Get(24).Tag = "Total"
        Me.sprIO_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(24).Width = 50.0!
        Me.sprIO_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIO_Sheet1.Columns.Get(25).CellType = TextCellType11
        Me.sprIO_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIO_Sheet1.Columns.Get(25).Locked = False
        Me.sprIO_Sheet1.Columns.Get(25).Tag = "비고"
        Me.sprIO_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(25).Width = 200.0!
        Me.sprIO_Sheet1.Columns.Get(26).CellType = TextCellType12
        Me.sprIO_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(26).Locked = True
        Me.sprIO_Sheet1.Columns.Get(26).Tag = "Username"
        Me.sprIO_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(26).Width = 84.0!
        Me.sprIO_Sheet1.Columns.Get(27).Tag = "Auto"
        Me.sprIO_Sheet1.Columns.Get(28).CellType = TextCellType13
        Me.sprIO_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(28).Locked = True
        Me.sprIO_Sheet1.Columns.Get(28).Tag = "입력일시"
        Me.sprIO_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(28).Width = 140.0!
        Me.sprIO_Sheet1.Columns.Get(29).CellType = TextCellType14
        Me.sprIO_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(29).Locked = True
        Me.sprIO_Sheet1.Columns.Get(29).Tag = "일괄"
        Me.sprIO_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(29).Width = 42.0!
        Me.sprIO_Sheet1.Columns.Get(30).CellType = TextCellType15
        Me.sprIO_Sheet1.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(30).Locked = True
        Me.sprIO_Sheet1.Columns.Get(30).Tag = "일괄입력시간"
        Me.sprIO_Sheet1.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(30).Width = 140.0!
        Me.sprIO_Sheet1.Columns.Get(31).CellType = TextCellType16
        Me.sprIO_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(31).Locked = True
        Me.sprIO_Sheet1.Columns.Get(31).Tag = "반복여부"
        Me.sprIO_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.Columns.Get(31).Width = 40.0!
        Me.sprIO_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.DefaultStyle.Locked = False
        Me.sprIO_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprIO_Sheet1.DisplayZero = False
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIO_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprIO_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprIO_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIO_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprIO_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprIO_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIO_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprIO_Sheet1.Protect = True
        Me.sprIO_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprIO_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIO_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.RowHeader.Visible = False
        Me.sprIO_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIO_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIO_Sheet1.SheetCornerStyle.Locked = False
        Me.sprIO_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprIO_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIO_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblDay
        '
        '
        '
        '
        Me.lblDay.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblDay.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDay.BackgroundStyle.BackColorGradientAngle = 90
        Me.lblDay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDay.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDay.ForeColor = System.Drawing.Color.White
        Me.lblDay.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.lblDay.Location = New System.Drawing.Point(0, 27)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(25, 168)
        Me.lblDay.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF005)
        Me.lblDay.SymbolColor = System.Drawing.Color.White
        Me.lblDay.SymbolSize = 15.0!
        Me.lblDay.TabIndex = 79
        Me.lblDay.Text = "당" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일"
        Me.lblDay.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblDay.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.txtWater)
        Me.PanelEx1.Controls.Add(Me.Label2)
        Me.PanelEx1.Controls.Add(Me.txtFluid)
        Me.PanelEx1.Controls.Add(Me.Label1)
        Me.PanelEx1.Controls.Add(Me.txtGigan)
        Me.PanelEx1.Controls.Add(Me.btnSave)
        Me.PanelEx1.Controls.Add(Me.btnDelete)
        Me.PanelEx1.Controls.Add(Me.btnCancel)
        Me.PanelEx1.Controls.Add(Me.lblPrevGigan)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(898, 27)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.SystemColors.ActiveCaption
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 4
        '
        'txtWater
        '
        Me.txtWater.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtWater.Border.Class = "TextBoxBorder"
        Me.txtWater.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWater.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtWater.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWater.Location = New System.Drawing.Point(538, 3)
        Me.txtWater.Name = "txtWater"
        Me.txtWater.PreventEnterBeep = True
        Me.txtWater.ReadOnly = True
        Me.txtWater.Size = New System.Drawing.Size(44, 21)
        Me.txtWater.TabIndex = 7
        Me.txtWater.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(463, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "수분섭취량"
        '
        'txtFluid
        '
        Me.txtFluid.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtFluid.Border.Class = "TextBoxBorder"
        Me.txtFluid.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFluid.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtFluid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFluid.Location = New System.Drawing.Point(416, 3)
        Me.txtFluid.Name = "txtFluid"
        Me.txtFluid.PreventEnterBeep = True
        Me.txtFluid.ReadOnly = True
        Me.txtFluid.Size = New System.Drawing.Size(44, 21)
        Me.txtFluid.TabIndex = 5
        Me.txtFluid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(354, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "정맥영양"
        '
        'txtGigan
        '
        Me.txtGigan.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtGigan.Border.Class = "TextBoxBorder"
        Me.txtGigan.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGigan.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtGigan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtGigan.Location = New System.Drawing.Point(97, 3)
        Me.txtGigan.Name = "txtGigan"
        Me.txtGigan.PreventEnterBeep = True
        Me.txtGigan.ReadOnly = True
        Me.txtGigan.Size = New System.Drawing.Size(251, 21)
        Me.txtGigan.TabIndex = 3
        Me.txtGigan.Text = "____년 __월 __일 ~ ____년 __월 __일"
        Me.txtGigan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSave.Location = New System.Drawing.Point(688, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(70, 27)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 13.0!
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "저장"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDelete.Location = New System.Drawing.Point(758, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 27)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF014)
        Me.btnDelete.SymbolSize = 13.0!
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "삭제"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(828, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 27)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 13.0!
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "취소"
        '
        'lblPrevGigan
        '
        Me.lblPrevGigan.AutoSize = True
        Me.lblPrevGigan.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.lblPrevGigan.ForeColor = System.Drawing.Color.Blue
        Me.lblPrevGigan.Location = New System.Drawing.Point(6, 6)
        Me.lblPrevGigan.Name = "lblPrevGigan"
        Me.lblPrevGigan.Size = New System.Drawing.Size(87, 13)
        Me.lblPrevGigan.TabIndex = 0
        Me.lblPrevGigan.Text = "이전 6일 평균"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 195)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(898, 2)
        Me.Splitter1.TabIndex = 70
        Me.Splitter1.TabStop = False
        '
        'lblHistory
        '
        '
        '
        '
        Me.lblHistory.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblHistory.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHistory.BackgroundStyle.BackColorGradientAngle = 90
        Me.lblHistory.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHistory.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblHistory.ForeColor = System.Drawing.Color.White
        Me.lblHistory.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.lblHistory.Location = New System.Drawing.Point(0, 197)
        Me.lblHistory.Name = "lblHistory"
        Me.lblHistory.Size = New System.Drawing.Size(25, 359)
        Me.lblHistory.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF02D)
        Me.lblHistory.SymbolColor = System.Drawing.Color.White
        Me.lblHistory.SymbolSize = 15.0!
        Me.lblHistory.TabIndex = 73
        Me.lblHistory.Text = "과" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "거" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "력"
        Me.lblHistory.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblHistory.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'sprIOHistory
        '
        Me.sprIOHistory.AccessibleDescription = "sprIOHistory, Sheet1, Row 0, Column 0"
        Me.sprIOHistory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIOHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIOHistory.EditModeReplace = True
        Me.sprIOHistory.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIOHistory.Location = New System.Drawing.Point(25, 197)
        Me.sprIOHistory.Name = "sprIOHistory"
        Me.sprIOHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIOHistory_Sheet1})
        Me.sprIOHistory.Size = New System.Drawing.Size(873, 359)
        Me.sprIOHistory.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprIOHistory.TabIndex = 74
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.sprIOHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap2)
        '
        'sprIOHistory_Sheet1
        '
        Me.sprIOHistory_Sheet1.Reset()
        Me.sprIOHistory_Sheet1.SheetName = "Sheet1"
        Me.sprIOHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIOHistory_Sheet1.ColumnCount = 32
        Me.sprIOHistory_Sheet1.ColumnHeader.RowCount = 4
        Me.sprIOHistory_Sheet1.RowCount = 1
        Me.sprIOHistory_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprIOHistory_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIOHistory_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIOHistory_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "구분"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "시간"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "작성자"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 14
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Intake"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 18).ColumnSpan = 8
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Output"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 26).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "Username"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 27).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "Auto"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 28).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "입력일시"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 29).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "일괄"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 30).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = "일괄입력시간"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 31).RowSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "반복여부"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 4).ColumnSpan = 9
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Oral/L-Tube/NPO"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 13).ColumnSpan = 3
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 13).RowSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "Fluid"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 16).ColumnSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 16).RowSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "Total"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 18).ColumnSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 18).RowSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "Urine"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 20).ColumnSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 20).RowSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = "Stool"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 22).RowSpan = 3
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 22).Value = "Vomit"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 23).RowSpan = 3
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 23).Value = "Etc."
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 24).RowSpan = 3
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 24).Value = "Total"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 25).RowSpan = 3
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(1, 25).Value = "비고"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 4).RowSpan = 2
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "종류"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 5).ColumnSpan = 4
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "Diet"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = "Water"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 10).ColumnSpan = 3
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(2, 10).Value = "Etc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 5).Value = "g"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 6).Value = "dietcc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 7).Value = "kcal"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 8).Value = "종류"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 9).Value = "cc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 10).Value = "내용"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 11).Value = "cc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 12).Value = "kcal"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 13).Value = "종류"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 14).Value = "cc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 15).Value = "kcal"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 16).Value = "cc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 17).Value = "kcal"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 18).Value = "횟수"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 19).Value = "cc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 20).Value = "횟수"
        Me.sprIOHistory_Sheet1.ColumnHeader.Cells.Get(3, 21).Value = "cc"
        Me.sprIOHistory_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIOHistory_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        Me.sprIOHistory_Sheet1.ColumnHeader.Rows.Get(1).Height = 16.0!
        Me.sprIOHistory_Sheet1.ColumnHeader.Rows.Get(2).Height = 16.0!
        Me.sprIOHistory_Sheet1.ColumnHeader.Rows.Get(3).Height = 16.0!
        Me.sprIOHistory_Sheet1.Columns.Get(0).CellType = TextCellType17
        Me.sprIOHistory_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(0).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprIOHistory_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprIOHistory_Sheet1.Columns.Get(1).CellType = TextCellType18
        Me.sprIOHistory_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(1).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(1).Tag = "구분"
        Me.sprIOHistory_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(1).Width = 30.0!
        Me.sprIOHistory_Sheet1.Columns.Get(2).CellType = TextCellType19
        Me.sprIOHistory_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(2).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(2).Tag = "시간"
        Me.sprIOHistory_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(2).Width = 40.0!
        Me.sprIOHistory_Sheet1.Columns.Get(3).CellType = TextCellType20
        Me.sprIOHistory_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIOHistory_Sheet1.Columns.Get(3).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(3).Tag = "작성자"
        Me.sprIOHistory_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(4).CellType = TextCellType21
        Me.sprIOHistory_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(4).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(4).Tag = "종류"
        Me.sprIOHistory_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(4).Width = 30.0!
        Me.sprIOHistory_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(5).CellType = TextCellType22
        Me.sprIOHistory_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(5).Label = "g"
        Me.sprIOHistory_Sheet1.Columns.Get(5).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(5).Tag = "Dietg"
        Me.sprIOHistory_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(5).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(6).CellType = TextCellType23
        Me.sprIOHistory_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(6).Label = "dietcc"
        Me.sprIOHistory_Sheet1.Columns.Get(6).Tag = "Dietcc"
        Me.sprIOHistory_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(6).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(7).CellType = TextCellType24
        Me.sprIOHistory_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(7).Label = "kcal"
        Me.sprIOHistory_Sheet1.Columns.Get(7).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(7).Tag = "Dietkcal"
        Me.sprIOHistory_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(7).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIOHistory_Sheet1.Columns.Get(8).Label = "종류"
        Me.sprIOHistory_Sheet1.Columns.Get(8).Tag = "Diet종류"
        Me.sprIOHistory_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(9).CellType = TextCellType25
        Me.sprIOHistory_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(9).Label = "cc"
        Me.sprIOHistory_Sheet1.Columns.Get(9).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(9).Tag = "Watercc"
        Me.sprIOHistory_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(9).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(10).CellType = TextCellType26
        Me.sprIOHistory_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(10).Label = "내용"
        Me.sprIOHistory_Sheet1.Columns.Get(10).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(10).Tag = "Etc내용"
        Me.sprIOHistory_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(11).CellType = TextCellType27
        Me.sprIOHistory_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(11).Label = "cc"
        Me.sprIOHistory_Sheet1.Columns.Get(11).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(11).Tag = "Etccc"
        Me.sprIOHistory_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(11).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(12).CellType = TextCellType28
        Me.sprIOHistory_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(12).Label = "kcal"
        Me.sprIOHistory_Sheet1.Columns.Get(12).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(12).Tag = "Etckcal"
        Me.sprIOHistory_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(12).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(13).CellType = TextCellType29
        Me.sprIOHistory_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(13).Label = "종류"
        Me.sprIOHistory_Sheet1.Columns.Get(13).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(13).Tag = "Fluid종류"
        Me.sprIOHistory_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(14).CellType = TextCellType30
        Me.sprIOHistory_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(14).Label = "cc"
        Me.sprIOHistory_Sheet1.Columns.Get(14).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(14).Tag = "Fluidcc"
        Me.sprIOHistory_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(14).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(15).CellType = TextCellType31
        Me.sprIOHistory_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(15).Label = "kcal"
        Me.sprIOHistory_Sheet1.Columns.Get(15).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(15).Tag = "Fluidkcal"
        Me.sprIOHistory_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(15).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(16).CellType = TextCellType32
        Me.sprIOHistory_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(16).Label = "cc"
        Me.sprIOHistory_Sheet1.Columns.Get(16).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(16).Tag = "Totalcc"
        Me.sprIOHistory_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(16).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(17).CellType = TextCellType33
        Me.sprIOHistory_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(17).Label = "kcal"
        Me.sprIOHistory_Sheet1.Columns.Get(17).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(17).Tag = "Totalkcal"
        Me.sprIOHistory_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(17).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(18).CellType = TextCellType34
        Me.sprIOHistory_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(18).Label = "횟수"
        Me.sprIOHistory_Sheet1.Columns.Get(18).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(18).Tag = "Urine횟수"
        Me.sprIOHistory_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(18).Width = 35.0!
        Me.sprIOHistory_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(19).CellType = TextCellType35
        Me.sprIOHistory_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(19).Label = "cc"
        Me.sprIOHistory_Sheet1.Columns.Get(19).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(19).Tag = "Urinecc"
        Me.sprIOHistory_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(19).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(20).CellType = TextCellType36
        Me.sprIOHistory_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(20).Label = "횟수"
        Me.sprIOHistory_Sheet1.Columns.Get(20).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(20).Tag = "Stool횟수"
        Me.sprIOHistory_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(20).Width = 35.0!
        Me.sprIOHistory_Sheet1.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999.0R
        NumberCellType14.MinimumValue = 0.0R
        Me.sprIOHistory_Sheet1.Columns.Get(21).CellType = NumberCellType14
        Me.sprIOHistory_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(21).Label = "cc"
        Me.sprIOHistory_Sheet1.Columns.Get(21).Tag = "Stool"
        Me.sprIOHistory_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(21).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(22).CellType = TextCellType37
        Me.sprIOHistory_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(22).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(22).Tag = "Vomit"
        Me.sprIOHistory_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(22).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(23).CellType = TextCellType38
        Me.sprIOHistory_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(23).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(23).Tag = "Etc"
        Me.sprIOHistory_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(23).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(24).CellType = TextCellType39
        Me.sprIOHistory_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprIOHistory_Sheet1.Columns.Get(24).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(24).Tag = "Total"
        Me.sprIOHistory_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(24).Width = 50.0!
        Me.sprIOHistory_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.sprIOHistory_Sheet1.Columns.Get(25).CellType = TextCellType40
        Me.sprIOHistory_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIOHistory_Sheet1.Columns.Get(25).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(25).Tag = "비고"
        Me.sprIOHistory_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(25).Width = 200.0!
        Me.sprIOHistory_Sheet1.Columns.Get(26).CellType = TextCellType41
        Me.sprIOHistory_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(26).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(26).Tag = "Username"
        Me.sprIOHistory_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(26).Width = 84.0!
        Me.sprIOHistory_Sheet1.Columns.Get(27).Tag = "Auto"
        Me.sprIOHistory_Sheet1.Columns.Get(28).CellType = TextCellType42
        Me.sprIOHistory_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(28).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(28).Tag = "입력일시"
        Me.sprIOHistory_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(28).Width = 140.0!
        Me.sprIOHistory_Sheet1.Columns.Get(29).CellType = TextCellType43
        Me.sprIOHistory_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(29).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(29).Tag = "일괄"
        Me.sprIOHistory_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(29).Width = 42.0!
        Me.sprIOHistory_Sheet1.Columns.Get(30).CellType = TextCellType44
        Me.sprIOHistory_Sheet1.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(30).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(30).Tag = "일괄입력시간"
        Me.sprIOHistory_Sheet1.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(30).Width = 140.0!
        Me.sprIOHistory_Sheet1.Columns.Get(31).CellType = TextCellType45
        Me.sprIOHistory_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(31).Locked = True
        Me.sprIOHistory_Sheet1.Columns.Get(31).Tag = "반복여부"
        Me.sprIOHistory_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.Columns.Get(31).Width = 40.0!
        Me.sprIOHistory_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.DefaultStyle.Locked = False
        Me.sprIOHistory_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprIOHistory_Sheet1.DisplayZero = False
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIOHistory_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIOHistory_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprIOHistory_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprIOHistory_Sheet1.Protect = True
        Me.sprIOHistory_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprIOHistory_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIOHistory_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.RowHeader.Visible = False
        Me.sprIOHistory_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIOHistory_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIOHistory_Sheet1.SheetCornerStyle.Locked = False
        Me.sprIOHistory_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprIOHistory_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIOHistory_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIOHistory_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me.sprIOHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctmsDel
        '
        Me.ctmsDel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.줄삭제, Me.cmsBtn_Etc내용등록, Me.cmsBtn_Fulid종류등록, Me.Diet종류등록ToolStripMenuItem})
        Me.ctmsDel.Name = "ctmsDel"
        Me.ctmsDel.Size = New System.Drawing.Size(175, 92)
        '
        '줄삭제
        '
        Me.줄삭제.Name = "줄삭제"
        Me.줄삭제.Size = New System.Drawing.Size(174, 22)
        Me.줄삭제.Text = "줄삭제"
        '
        'cmsBtn_Etc내용등록
        '
        Me.cmsBtn_Etc내용등록.Name = "cmsBtn_Etc내용등록"
        Me.cmsBtn_Etc내용등록.Size = New System.Drawing.Size(174, 22)
        Me.cmsBtn_Etc내용등록.Text = "Etc내용등록"
        Me.cmsBtn_Etc내용등록.Visible = False
        '
        'cmsBtn_Fulid종류등록
        '
        Me.cmsBtn_Fulid종류등록.Name = "cmsBtn_Fulid종류등록"
        Me.cmsBtn_Fulid종류등록.Size = New System.Drawing.Size(174, 22)
        Me.cmsBtn_Fulid종류등록.Text = "Fulid종류등록"
        Me.cmsBtn_Fulid종류등록.Visible = False
        '
        'Diet종류등록ToolStripMenuItem
        '
        Me.Diet종류등록ToolStripMenuItem.Name = "Diet종류등록ToolStripMenuItem"
        Me.Diet종류등록ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.Diet종류등록ToolStripMenuItem.Text = "Diet종류등록(Oral)"
        '
        'frmIOSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sprIOHistory)
        Me.Controls.Add(Me.lblHistory)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.InputPanel)
        Me.Name = "frmIOSheet"
        Me.Size = New System.Drawing.Size(898, 556)
        Me.InputPanel.ResumeLayout(False)
        CType(Me.sprIO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIO_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.sprIOHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIOHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsDel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
