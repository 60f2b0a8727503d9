Partial Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheopData))
        Dim Enhanced1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ScrollBarRenderer6 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FilterBarGray As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarGrayscale")
        Dim FilterBarCellType2 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim ColumnHeaderGray As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderGrayscale")
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim RowHeaderGray As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderGrayscale")
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim CornerGray As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerGrayscale")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim DataAreaGray As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaGrayscale")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim columnheader As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016Colorful")
        Dim FlatColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer()
        Dim filterbar As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016Colorful")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim filterbarheader As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016Colorful")
        Dim FlatFilterBarHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer()
        Dim columnfooter As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016Colorful")
        Dim FlatColumnFooterRenderer1 As FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer = New FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer()
        Dim rowheader As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016Colorful")
        Dim FlatRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer()
        Dim cornerheader As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016Colorful")
        Dim FlatCornerHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer()
        Dim datadefault As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Custom1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim ColumnFooterFlatOffice2016Colorful1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016Colorful")
        Dim ColumnHeaderFlatOffice2016Colorful1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016Colorful")
        Dim CornerHeaderFlatOffice2016Colorful1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016Colorful")
        Dim DataAreaDefault1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim FilterBarFlatOffice2016Colorful1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016Colorful")
        Dim FilterBarHeaderFlatOffice2016Colo As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016Colorful")
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer(2, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.White)
        Dim FlatInterfaceRenderer1 As FarPoint.Win.Spread.FlatInterfaceRenderer = New FarPoint.Win.Spread.FlatInterfaceRenderer()
        Dim RowHeaderFlatOffice2016Colorful1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016Colorful")
        Dim ScrollBarRenderer8 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatStatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim ScrollBarRenderer10 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim Enhanced2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ScrollBarRenderer17 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ScrollBarRenderer18 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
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
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.spr.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr.HorizontalScrollBar.Name = ""
        Me.spr.HorizontalScrollBar.Renderer = Enhanced1
        Me.spr.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr.Location = New System.Drawing.Point(0, 0)
        Me.spr.Name = "spr"
        Me.spr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Sheet1})
        Me.spr.Size = New System.Drawing.Size(502, 332)
        Me.spr.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr.TabIndex = 75
        '
        'spr_Sheet1
        '
        Me.spr_Sheet1.Reset()
        Me.spr_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Sheet1.ColumnCount = 6
        Me.spr_Sheet1.RowCount = 20
        Me.spr_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_Sheet1.Cells.Get(0, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(1, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(2, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(3, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(4, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(5, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(6, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(7, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(8, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(9, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(10, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(11, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(12, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(13, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(14, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(15, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(16, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(17, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(18, 5).Value = ""
        Me.spr_Sheet1.Cells.Get(19, 5).Value = ""
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 0).Value = "약제 용량 합계"
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.ColumnFooter.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.spr_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ColumnFooter.Visible = True
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "약제명"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "용량"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "단위"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "계"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "약제코드"
        Me.spr_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "성분코드"
        Me.spr_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.spr_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Sheet1.Columns.Get(0).Label = "약제명"
        Me.spr_Sheet1.Columns.Get(0).Tag = "약제명"
        Me.spr_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(0).Width = 168.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 9999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.spr_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.spr_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Sheet1.Columns.Get(1).Label = "용량"
        Me.spr_Sheet1.Columns.Get(1).Tag = "용량"
        Me.spr_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(1).Width = 40.0!
        Me.spr_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Sheet1.Columns.Get(2).Label = "단위"
        Me.spr_Sheet1.Columns.Get(2).Locked = True
        Me.spr_Sheet1.Columns.Get(2).Tag = "단위"
        Me.spr_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(2).Width = 40.0!
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 9999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.spr_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.spr_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.spr_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.Brown
        Me.spr_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Sheet1.Columns.Get(3).Label = "계"
        Me.spr_Sheet1.Columns.Get(3).Locked = True
        Me.spr_Sheet1.Columns.Get(3).Tag = "계"
        Me.spr_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(3).Width = 50.0!
        Me.spr_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.spr_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Sheet1.Columns.Get(4).Label = "약제코드"
        Me.spr_Sheet1.Columns.Get(4).Locked = True
        Me.spr_Sheet1.Columns.Get(4).Tag = "약제코드"
        Me.spr_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Sheet1.Columns.Get(5).CellType = TextCellType1
        Me.spr_Sheet1.Columns.Get(5).Label = "성분코드"
        Me.spr_Sheet1.Columns.Get(5).Locked = True
        Me.spr_Sheet1.Columns.Get(5).Tag = "성분코드"
        Me.spr_Sheet1.Columns.Get(5).Width = 88.0!
        Me.spr_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.DefaultStyle.Locked = False
        Me.spr_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_Sheet1.Protect = True
        Me.spr_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.Rows.Default.Height = 18.0!
        Me.spr_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlCar
        '
        Me.pnlCar.Controls.Add(Me.btnReason)
        Me.pnlCar.Controls.Add(Me.btnConsent)
        Me.pnlCar.Controls.Add(Me.btn사고접수번호별내역)
        Me.pnlCar.Controls.Add(Me.btn환자별내역)
        Me.pnlCar.Controls.Add(Me.btn처방방제분류)
        Me.pnlCar.Controls.Add(Me.btn변증코드)
        Me.pnlCar.Controls.Add(Me.chkNotSubmit)
        Me.pnlCar.Controls.Add(Me.cmbSkCodes)
        Me.pnlCar.Controls.Add(Me.Label23)
        Me.pnlCar.Controls.Add(Me.cmb탕전기관)
        Me.pnlCar.Controls.Add(Me.Label22)
        Me.pnlCar.Controls.Add(Me.Label21)
        Me.pnlCar.Controls.Add(Me.txtReason)
        Me.pnlCar.Controls.Add(Me.chk환자동의여부)
        Me.pnlCar.Controls.Add(Me.chkStatus)
        Me.pnlCar.Controls.Add(Me.cmb처방방제분류)
        Me.pnlCar.Controls.Add(Me.Label20)
        Me.pnlCar.Controls.Add(Me.cmb변증코드)
        Me.pnlCar.Controls.Add(Me.Label17)
        Me.pnlCar.Controls.Add(Me.cmb탕전유형)
        Me.pnlCar.Controls.Add(Me.Label16)
        Me.pnlCar.Controls.Add(Me.Label6)
        Me.pnlCar.Controls.Add(Me.txtAcceptNO)
        Me.pnlCar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCar.Location = New System.Drawing.Point(0, 150)
        Me.pnlCar.Name = "pnlCar"
        Me.pnlCar.Size = New System.Drawing.Size(502, 180)
        Me.pnlCar.TabIndex = 76
        Me.pnlCar.Visible = False
        '
        'btnReason
        '
        Me.btnReason.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnReason.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReason.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnReason.Location = New System.Drawing.Point(10, 148)
        Me.btnReason.Name = "btnReason"
        Me.btnReason.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnReason.Size = New System.Drawing.Size(62, 20)
        Me.btnReason.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnReason.Symbol = ChrW(&HF002)
        Me.btnReason.SymbolColor = System.Drawing.Color.DodgerBlue
        Me.btnReason.SymbolSize = 10.0!
        Me.btnReason.TabIndex = 91
        Me.btnReason.Tag = ""
        Me.btnReason.Text = "조회"
        Me.btnReason.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnConsent
        '
        Me.btnConsent.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnConsent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConsent.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnConsent.Location = New System.Drawing.Point(76, 5)
        Me.btnConsent.Name = "btnConsent"
        Me.btnConsent.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnConsent.Size = New System.Drawing.Size(95, 20)
        Me.btnConsent.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnConsent.Symbol = "57391"
        Me.btnConsent.SymbolColor = System.Drawing.Color.DodgerBlue
        Me.btnConsent.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnConsent.SymbolSize = 10.0!
        Me.btnConsent.TabIndex = 90
        Me.btnConsent.Tag = ""
        Me.btnConsent.Text = "첩약동의서"
        Me.btnConsent.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btn사고접수번호별내역
        '
        Me.btn사고접수번호별내역.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn사고접수번호별내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn사고접수번호별내역.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn사고접수번호별내역.Location = New System.Drawing.Point(350, 5)
        Me.btn사고접수번호별내역.Name = "btn사고접수번호별내역"
        Me.btn사고접수번호별내역.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn사고접수번호별내역.Size = New System.Drawing.Size(141, 20)
        Me.btn사고접수번호별내역.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn사고접수번호별내역.Symbol = ChrW(&HF00A)
        Me.btn사고접수번호별내역.SymbolColor = System.Drawing.Color.DarkMagenta
        Me.btn사고접수번호별내역.SymbolSize = 10.0!
        Me.btn사고접수번호별내역.TabIndex = 89
        Me.btn사고접수번호별내역.Tag = "사고접수번호별내역"
        Me.btn사고접수번호별내역.Text = "사고접수번호별내역"
        Me.btn사고접수번호별내역.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btn환자별내역
        '
        Me.btn환자별내역.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn환자별내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn환자별내역.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn환자별내역.Location = New System.Drawing.Point(270, 5)
        Me.btn환자별내역.Name = "btn환자별내역"
        Me.btn환자별내역.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn환자별내역.Size = New System.Drawing.Size(79, 20)
        Me.btn환자별내역.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn환자별내역.Symbol = ChrW(&HF009)
        Me.btn환자별내역.SymbolColor = System.Drawing.Color.DodgerBlue
        Me.btn환자별내역.SymbolSize = 10.0!
        Me.btn환자별내역.TabIndex = 88
        Me.btn환자별내역.Tag = "환자별내역"
        Me.btn환자별내역.Text = "당일내역"
        Me.btn환자별내역.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btn처방방제분류
        '
        Me.btn처방방제분류.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn처방방제분류.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn처방방제분류.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn처방방제분류.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn처방방제분류.Location = New System.Drawing.Point(469, 81)
        Me.btn처방방제분류.Name = "btn처방방제분류"
        Me.btn처방방제분류.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn처방방제분류.Size = New System.Drawing.Size(22, 20)
        Me.btn처방방제분류.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn처방방제분류.SubItemsExpandWidth = 13
        Me.btn처방방제분류.Symbol = ChrW(&HF002)
        Me.btn처방방제분류.SymbolSize = 9.0!
        Me.btn처방방제분류.TabIndex = 87
        Me.btn처방방제분류.Tag = "처방방제분류"
        '
        'btn변증코드
        '
        Me.btn변증코드.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn변증코드.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn변증코드.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn변증코드.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btn변증코드.Location = New System.Drawing.Point(208, 81)
        Me.btn변증코드.Name = "btn변증코드"
        Me.btn변증코드.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn변증코드.Size = New System.Drawing.Size(22, 20)
        Me.btn변증코드.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn변증코드.SubItemsExpandWidth = 13
        Me.btn변증코드.Symbol = ChrW(&HF002)
        Me.btn변증코드.SymbolSize = 9.0!
        Me.btn변증코드.TabIndex = 86
        Me.btn변증코드.Tag = "변증코드"
        '
        'chkNotSubmit
        '
        Me.chkNotSubmit.Location = New System.Drawing.Point(76, 35)
        Me.chkNotSubmit.MenuManager = Me.BarManager1
        Me.chkNotSubmit.Name = "chkNotSubmit"
        Me.chkNotSubmit.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkNotSubmit.Properties.Appearance.Options.UseForeColor = True
        Me.chkNotSubmit.Properties.Caption = "제출제외"
        Me.chkNotSubmit.Size = New System.Drawing.Size(72, 20)
        Me.chkNotSubmit.TabIndex = 85
        '
        'cmbSkCodes
        '
        Me.cmbSkCodes.DisplayMember = "Text"
        Me.cmbSkCodes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSkCodes.DropDownWidth = 250
        Me.cmbSkCodes.FormattingEnabled = True
        Me.cmbSkCodes.ItemHeight = 15
        Me.cmbSkCodes.Location = New System.Drawing.Point(76, 104)
        Me.cmbSkCodes.Name = "cmbSkCodes"
        Me.cmbSkCodes.Size = New System.Drawing.Size(415, 21)
        Me.cmbSkCodes.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSkCodes.TabIndex = 84
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(20, 108)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 83
        Me.Label23.Text = "상병코드"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb탕전기관
        '
        Me.cmb탕전기관.DisplayMember = "Text"
        Me.cmb탕전기관.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmb탕전기관.DropDownWidth = 250
        Me.cmb탕전기관.Enabled = False
        Me.cmb탕전기관.FormattingEnabled = True
        Me.cmb탕전기관.ItemHeight = 15
        Me.cmb탕전기관.Location = New System.Drawing.Point(310, 136)
        Me.cmb탕전기관.Name = "cmb탕전기관"
        Me.cmb탕전기관.Size = New System.Drawing.Size(161, 21)
        Me.cmb탕전기관.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmb탕전기관.TabIndex = 82
        Me.cmb탕전기관.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(254, 140)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 81
        Me.Label22.Text = "탕전기관"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 12)
        Me.Label21.TabIndex = 80
        Me.Label21.Text = "한의사소견"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReason
        '
        '
        '
        '
        Me.txtReason.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtReason.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReason.Location = New System.Drawing.Point(76, 127)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\" &
    "fnil\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.26100}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs" &
    "18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtReason.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.txtReason.Size = New System.Drawing.Size(416, 44)
        Me.txtReason.TabIndex = 79
        '
        'chk환자동의여부
        '
        Me.chk환자동의여부.Location = New System.Drawing.Point(150, 35)
        Me.chk환자동의여부.MenuManager = Me.BarManager1
        Me.chk환자동의여부.Name = "chk환자동의여부"
        Me.chk환자동의여부.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.chk환자동의여부.Properties.Appearance.Options.UseForeColor = True
        Me.chk환자동의여부.Properties.Caption = "환자동의여부"
        Me.chk환자동의여부.Size = New System.Drawing.Size(95, 20)
        Me.chk환자동의여부.TabIndex = 78
        '
        'chkStatus
        '
        Me.chkStatus.Enabled = False
        Me.chkStatus.Location = New System.Drawing.Point(169, 58)
        Me.chkStatus.MenuManager = Me.BarManager1
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.chkStatus.Properties.Appearance.Options.UseForeColor = True
        Me.chkStatus.Properties.Caption = "제출완료"
        Me.chkStatus.Size = New System.Drawing.Size(72, 20)
        Me.chkStatus.TabIndex = 77
        '
        'cmb처방방제분류
        '
        Me.cmb처방방제분류.DisplayMember = "Text"
        Me.cmb처방방제분류.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmb처방방제분류.DropDownWidth = 250
        Me.cmb처방방제분류.FormattingEnabled = True
        Me.cmb처방방제분류.ItemHeight = 15
        Me.cmb처방방제분류.Location = New System.Drawing.Point(330, 81)
        Me.cmb처방방제분류.Name = "cmb처방방제분류"
        Me.cmb처방방제분류.Size = New System.Drawing.Size(136, 21)
        Me.cmb처방방제분류.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmb처방방제분류.TabIndex = 74
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(241, 85)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 12)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "처방(방제)분류"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb변증코드
        '
        Me.cmb변증코드.DisplayMember = "Text"
        Me.cmb변증코드.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmb변증코드.DropDownWidth = 250
        Me.cmb변증코드.FormattingEnabled = True
        Me.cmb변증코드.ItemHeight = 15
        Me.cmb변증코드.Location = New System.Drawing.Point(76, 81)
        Me.cmb변증코드.Name = "cmb변증코드"
        Me.cmb변증코드.Size = New System.Drawing.Size(130, 21)
        Me.cmb변증코드.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmb변증코드.TabIndex = 72
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "변증코드"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb탕전유형
        '
        Me.cmb탕전유형.DisplayMember = "Text"
        Me.cmb탕전유형.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmb탕전유형.DropDownWidth = 150
        Me.cmb탕전유형.FormattingEnabled = True
        Me.cmb탕전유형.ItemHeight = 15
        Me.cmb탕전유형.Location = New System.Drawing.Point(76, 58)
        Me.cmb탕전유형.Name = "cmb탕전유형"
        Me.cmb탕전유형.Size = New System.Drawing.Size(89, 21)
        Me.cmb탕전유형.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmb탕전유형.TabIndex = 70
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "탕전유형"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(250, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "사고접수번호"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAcceptNO
        '
        '
        '
        '
        Me.txtAcceptNO.Border.Class = "TextBoxBorder"
        Me.txtAcceptNO.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAcceptNO.Location = New System.Drawing.Point(330, 58)
        Me.txtAcceptNO.MaxLength = 10
        Me.txtAcceptNO.Name = "txtAcceptNO"
        Me.txtAcceptNO.PreventEnterBeep = True
        Me.txtAcceptNO.Size = New System.Drawing.Size(161, 21)
        Me.txtAcceptNO.TabIndex = 68
        '
        'pnlRightTop
        '
        Me.pnlRightTop.Controls.Add(Me.lblTYsCode)
        Me.pnlRightTop.Controls.Add(Me.txtTYsCode)
        Me.pnlRightTop.Controls.Add(Me.btnUserCodeDelete)
        Me.pnlRightTop.Controls.Add(Me.btnUserCode)
        Me.pnlRightTop.Controls.Add(Me.txtjYsCode)
        Me.pnlRightTop.Controls.Add(Me.btnBaseYsCode)
        Me.pnlRightTop.Controls.Add(Me.Label5)
        Me.pnlRightTop.Controls.Add(Me.txtbYsCode)
        Me.pnlRightTop.Controls.Add(Me.lbljYsCode)
        Me.pnlRightTop.Controls.Add(Me.txtBunryu1)
        Me.pnlRightTop.Controls.Add(Me.txtGubun)
        Me.pnlRightTop.Controls.Add(Me.Label10)
        Me.pnlRightTop.Controls.Add(Me.Label4)
        Me.pnlRightTop.Controls.Add(Me.txtHanja)
        Me.pnlRightTop.Controls.Add(Me.Label9)
        Me.pnlRightTop.Controls.Add(Me.txtChMyung)
        Me.pnlRightTop.Controls.Add(Me.txtChamgo)
        Me.pnlRightTop.Controls.Add(Me.Label8)
        Me.pnlRightTop.Controls.Add(Me.Label7)
        Me.pnlRightTop.Controls.Add(Me.txtChCode)
        Me.pnlRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRightTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlRightTop.Name = "pnlRightTop"
        Me.pnlRightTop.Size = New System.Drawing.Size(502, 150)
        Me.pnlRightTop.TabIndex = 74
        '
        'lblTYsCode
        '
        Me.lblTYsCode.AutoSize = True
        Me.lblTYsCode.Location = New System.Drawing.Point(270, 80)
        Me.lblTYsCode.Name = "lblTYsCode"
        Me.lblTYsCode.Size = New System.Drawing.Size(65, 12)
        Me.lblTYsCode.TabIndex = 84
        Me.lblTYsCode.Text = "탕전료코드"
        Me.lblTYsCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTYsCode.Visible = False
        '
        'txtTYsCode
        '
        Me.txtTYsCode.BackColor = System.Drawing.Color.Bisque
        '
        '
        '
        Me.txtTYsCode.Border.Class = "TextBoxBorder"
        Me.txtTYsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTYsCode.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtTYsCode.ButtonCustom.SymbolColor = System.Drawing.Color.Blue
        Me.txtTYsCode.ButtonCustom.Visible = True
        Me.txtTYsCode.Location = New System.Drawing.Point(336, 76)
        Me.txtTYsCode.MaxLength = 8
        Me.txtTYsCode.Name = "txtTYsCode"
        Me.txtTYsCode.PreventEnterBeep = True
        Me.txtTYsCode.Size = New System.Drawing.Size(112, 21)
        Me.txtTYsCode.TabIndex = 85
        Me.txtTYsCode.Visible = False
        '
        'btnUserCodeDelete
        '
        Me.btnUserCodeDelete.Appearance.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnUserCodeDelete.Appearance.Options.UseBackColor = True
        Me.btnUserCodeDelete.Appearance.Options.UseFont = True
        Me.btnUserCodeDelete.Location = New System.Drawing.Point(451, 4)
        Me.btnUserCodeDelete.LookAndFeel.SkinName = "WXI"
        Me.btnUserCodeDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnUserCodeDelete.Name = "btnUserCodeDelete"
        Me.btnUserCodeDelete.Size = New System.Drawing.Size(41, 23)
        Me.btnUserCodeDelete.TabIndex = 83
        Me.btnUserCodeDelete.Text = "삭제"
        '
        'btnUserCode
        '
        Me.btnUserCode.Appearance.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnUserCode.Appearance.Options.UseBackColor = True
        Me.btnUserCode.Appearance.Options.UseFont = True
        Me.btnUserCode.DropDownControl = Me.popUserCode
        Me.btnUserCode.Location = New System.Drawing.Point(313, 4)
        Me.btnUserCode.LookAndFeel.SkinName = "WXI"
        Me.btnUserCode.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnUserCode.Name = "btnUserCode"
        Me.btnUserCode.Size = New System.Drawing.Size(135, 23)
        Me.btnUserCode.TabIndex = 82
        Me.btnUserCode.Text = "사용자코드 저장"
        '
        'popUserCode
        '
        Me.popUserCode.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bBtn사용자코드가져오기)})
        Me.popUserCode.Manager = Me.BarManager1
        Me.popUserCode.Name = "popUserCode"
        '
        'txtjYsCode
        '
        Me.txtjYsCode.BackColor = System.Drawing.Color.Bisque
        '
        '
        '
        Me.txtjYsCode.Border.Class = "TextBoxBorder"
        Me.txtjYsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtjYsCode.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtjYsCode.ButtonCustom.SymbolColor = System.Drawing.Color.Blue
        Me.txtjYsCode.ButtonCustom.Visible = True
        Me.txtjYsCode.Location = New System.Drawing.Point(336, 30)
        Me.txtjYsCode.MaxLength = 8
        Me.txtjYsCode.Name = "txtjYsCode"
        Me.txtjYsCode.PreventEnterBeep = True
        Me.txtjYsCode.Size = New System.Drawing.Size(112, 21)
        Me.txtjYsCode.TabIndex = 78
        '
        'btnBaseYsCode
        '
        Me.btnBaseYsCode.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBaseYsCode.BackColor = System.Drawing.Color.Goldenrod
        Me.btnBaseYsCode.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBaseYsCode.Location = New System.Drawing.Point(451, 30)
        Me.btnBaseYsCode.Name = "btnBaseYsCode"
        Me.btnBaseYsCode.Size = New System.Drawing.Size(41, 44)
        Me.btnBaseYsCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBaseYsCode.TabIndex = 81
        Me.btnBaseYsCode.Text = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "저장"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(270, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "비급여코드"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtbYsCode
        '
        Me.txtbYsCode.BackColor = System.Drawing.Color.Bisque
        '
        '
        '
        Me.txtbYsCode.Border.Class = "TextBoxBorder"
        Me.txtbYsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtbYsCode.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtbYsCode.ButtonCustom.SymbolColor = System.Drawing.Color.Blue
        Me.txtbYsCode.ButtonCustom.Visible = True
        Me.txtbYsCode.Location = New System.Drawing.Point(336, 53)
        Me.txtbYsCode.MaxLength = 8
        Me.txtbYsCode.Name = "txtbYsCode"
        Me.txtbYsCode.PreventEnterBeep = True
        Me.txtbYsCode.Size = New System.Drawing.Size(112, 21)
        Me.txtbYsCode.TabIndex = 80
        '
        'lbljYsCode
        '
        Me.lbljYsCode.AutoSize = True
        Me.lbljYsCode.Location = New System.Drawing.Point(258, 34)
        Me.lbljYsCode.Name = "lbljYsCode"
        Me.lbljYsCode.Size = New System.Drawing.Size(77, 12)
        Me.lbljYsCode.TabIndex = 77
        Me.lbljYsCode.Text = "자보청구코드"
        Me.lbljYsCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBunryu1
        '
        '
        '
        '
        Me.txtBunryu1.Border.Class = "TextBoxBorder"
        Me.txtBunryu1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBunryu1.Location = New System.Drawing.Point(152, 76)
        Me.txtBunryu1.Name = "txtBunryu1"
        Me.txtBunryu1.PreventEnterBeep = True
        Me.txtBunryu1.Size = New System.Drawing.Size(98, 21)
        Me.txtBunryu1.TabIndex = 75
        '
        'txtGubun
        '
        '
        '
        '
        Me.txtGubun.Border.Class = "TextBoxBorder"
        Me.txtGubun.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGubun.Location = New System.Drawing.Point(76, 76)
        Me.txtGubun.Name = "txtGubun"
        Me.txtGubun.PreventEnterBeep = True
        Me.txtGubun.Size = New System.Drawing.Size(74, 21)
        Me.txtGubun.TabIndex = 74
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 71
        Me.Label10.Text = "참고사항"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "처방집/분류"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHanja
        '
        '
        '
        '
        Me.txtHanja.Border.Class = "TextBoxBorder"
        Me.txtHanja.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHanja.Location = New System.Drawing.Point(76, 53)
        Me.txtHanja.Name = "txtHanja"
        Me.txtHanja.PreventEnterBeep = True
        Me.txtHanja.Size = New System.Drawing.Size(122, 21)
        Me.txtHanja.TabIndex = 70
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "한자명칭"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChMyung
        '
        '
        '
        '
        Me.txtChMyung.Border.Class = "TextBoxBorder"
        Me.txtChMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChMyung.Location = New System.Drawing.Point(76, 30)
        Me.txtChMyung.Name = "txtChMyung"
        Me.txtChMyung.PreventEnterBeep = True
        Me.txtChMyung.Size = New System.Drawing.Size(122, 21)
        Me.txtChMyung.TabIndex = 68
        '
        'txtChamgo
        '
        '
        '
        '
        Me.txtChamgo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtChamgo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChamgo.Location = New System.Drawing.Point(76, 99)
        Me.txtChamgo.Name = "txtChamgo"
        Me.txtChamgo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fnil" &
    "\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.26100}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042" &
    "\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtChamgo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.txtChamgo.Size = New System.Drawing.Size(415, 46)
        Me.txtChamgo.TabIndex = 58
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "처방명칭"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "첩약코드"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChCode
        '
        '
        '
        '
        Me.txtChCode.Border.Class = "TextBoxBorder"
        Me.txtChCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChCode.Location = New System.Drawing.Point(76, 7)
        Me.txtChCode.MaxLength = 10
        Me.txtChCode.Name = "txtChCode"
        Me.txtChCode.PreventEnterBeep = True
        Me.txtChCode.Size = New System.Drawing.Size(89, 21)
        Me.txtChCode.TabIndex = 66
        '
        'sprOrder
        '
        Me.sprOrder.AccessibleDescription = "sprOrder, Sheet1, Row 0, Column 0, "
        Me.sprOrder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.sprOrder.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprOrder.HorizontalScrollBar.Name = ""
        ScrollBarRenderer6.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        ScrollBarRenderer6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ScrollBarRenderer6.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprOrder.HorizontalScrollBar.Renderer = ScrollBarRenderer6
        Me.sprOrder.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOrder.Location = New System.Drawing.Point(0, 575)
        Me.sprOrder.Name = "sprOrder"
        FilterBarGray.BackColor = System.Drawing.Color.DimGray
        FilterBarCellType2.FormatString = ""
        FilterBarGray.CellType = FilterBarCellType2
        FilterBarGray.ForeColor = System.Drawing.SystemColors.ControlText
        FilterBarGray.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FilterBarGray.Renderer = FilterBarCellType2
        FilterBarGray.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ColumnHeaderGray.BackColor = System.Drawing.Color.DimGray
        ColumnHeaderGray.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderGray.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer3.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer3.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Name = "EnhancedColumnHeaderRenderer3"
        EnhancedColumnHeaderRenderer3.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedColumnHeaderRenderer3.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedColumnHeaderRenderer3.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedColumnHeaderRenderer3.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer3.VerticalAlignment = FarPoint.Win.VerticalAlignment.Center
        ColumnHeaderGray.Renderer = EnhancedColumnHeaderRenderer3
        ColumnHeaderGray.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        RowHeaderGray.BackColor = System.Drawing.Color.DimGray
        RowHeaderGray.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderGray.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer3.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer3.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer3.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer3.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer3.VerticalAlignment = FarPoint.Win.VerticalAlignment.Center
        RowHeaderGray.Renderer = EnhancedRowHeaderRenderer3
        RowHeaderGray.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CornerGray.BackColor = System.Drawing.Color.DimGray
        CornerGray.ForeColor = System.Drawing.SystemColors.ControlText
        CornerGray.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedCornerRenderer1.ActiveBackgroundColor = System.Drawing.Color.LightGray
        EnhancedCornerRenderer1.GridLineColor = System.Drawing.Color.Empty
        EnhancedCornerRenderer1.NormalBackgroundColor = System.Drawing.Color.DarkGray
        CornerGray.Renderer = EnhancedCornerRenderer1
        CornerGray.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DataAreaGray.BackColor = System.Drawing.Color.Gainsboro
        DataAreaGray.CellType = GeneralCellType2
        DataAreaGray.ForeColor = System.Drawing.SystemColors.WindowText
        DataAreaGray.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        DataAreaGray.Renderer = GeneralCellType2
        DataAreaGray.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        columnheader.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        columnheader.ForeColor = System.Drawing.SystemColors.ControlText
        columnheader.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnHeaderRenderer1.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer1.ContainSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        FlatColumnHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer1.Font = Nothing
        FlatColumnHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer1.GridLineNormalColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        FlatColumnHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer1.Name = "FlatColumnHeaderRenderer1"
        FlatColumnHeaderRenderer1.TextRotationAngle = 0.0R
        FlatColumnHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Center
        columnheader.Renderer = FlatColumnHeaderRenderer1
        columnheader.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        filterbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FilterBarCellType1.FormatString = ""
        filterbar.CellType = FilterBarCellType1
        filterbar.ForeColor = System.Drawing.SystemColors.ControlText
        filterbar.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        filterbar.Renderer = FilterBarCellType1
        filterbar.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        filterbarheader.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        filterbarheader.ForeColor = System.Drawing.SystemColors.ControlText
        filterbarheader.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatFilterBarHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.Font = Nothing
        FlatFilterBarHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatFilterBarHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.Name = "FlatFilterBarHeaderRenderer1"
        FlatFilterBarHeaderRenderer1.TextRotationAngle = 0.0R
        FlatFilterBarHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Center
        filterbarheader.Renderer = FlatFilterBarHeaderRenderer1
        filterbarheader.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        columnfooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        columnfooter.ForeColor = System.Drawing.SystemColors.ControlText
        columnfooter.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnFooterRenderer1.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnFooterRenderer1.BackColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer1.BackColor2 = System.Drawing.Color.Empty
        FlatColumnFooterRenderer1.ContainSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        FlatColumnFooterRenderer1.DarkColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer1.Font = Nothing
        FlatColumnFooterRenderer1.ForeColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer1.GridLineNormalColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        FlatColumnFooterRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnFooterRenderer1.LightColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer1.Name = "FlatColumnFooterRenderer1"
        FlatColumnFooterRenderer1.TextRotationAngle = 0.0R
        FlatColumnFooterRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Center
        columnfooter.Renderer = FlatColumnFooterRenderer1
        columnfooter.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        rowheader.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        rowheader.ForeColor = System.Drawing.SystemColors.ControlText
        rowheader.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatRowHeaderRenderer1.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        FlatRowHeaderRenderer1.ContainSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        FlatRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer1.Font = Nothing
        FlatRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer1.GridLineNormalColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        FlatRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer1.Name = "FlatRowHeaderRenderer1"
        FlatRowHeaderRenderer1.TextRotationAngle = 0.0R
        FlatRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Center
        rowheader.Renderer = FlatRowHeaderRenderer1
        rowheader.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        cornerheader.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        cornerheader.ForeColor = System.Drawing.SystemColors.ControlText
        cornerheader.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatCornerHeaderRenderer1.NormalTriangleColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        cornerheader.Renderer = FlatCornerHeaderRenderer1
        cornerheader.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        datadefault.BackColor = System.Drawing.SystemColors.Window
        datadefault.CellType = GeneralCellType1
        datadefault.ForeColor = System.Drawing.SystemColors.WindowText
        datadefault.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        datadefault.Renderer = GeneralCellType1
        datadefault.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder.PaintSelectionHeader = False
        Me.sprOrder.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOrder_Sheet1})
        Me.sprOrder.Size = New System.Drawing.Size(329, 120)
        ColumnFooterFlatOffice2016Colorful1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        ColumnFooterFlatOffice2016Colorful1.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnFooterFlatOffice2016Colorful1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ColumnFooterFlatOffice2016Colorful1.Renderer = FlatColumnFooterRenderer1
        ColumnFooterFlatOffice2016Colorful1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ColumnFooterFlatOffice2016Colorful1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.ColumnFooterDefaultStyle = ColumnFooterFlatOffice2016Colorful1
        ColumnHeaderFlatOffice2016Colorful1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        ColumnHeaderFlatOffice2016Colorful1.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderFlatOffice2016Colorful1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ColumnHeaderFlatOffice2016Colorful1.Renderer = FlatColumnHeaderRenderer1
        ColumnHeaderFlatOffice2016Colorful1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ColumnHeaderFlatOffice2016Colorful1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.ColumnHeaderDefaultStyle = ColumnHeaderFlatOffice2016Colorful1
        CornerHeaderFlatOffice2016Colorful1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        CornerHeaderFlatOffice2016Colorful1.ForeColor = System.Drawing.SystemColors.ControlText
        CornerHeaderFlatOffice2016Colorful1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CornerHeaderFlatOffice2016Colorful1.Renderer = FlatCornerHeaderRenderer1
        CornerHeaderFlatOffice2016Colorful1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CornerHeaderFlatOffice2016Colorful1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.CornerDefaultStyle = CornerHeaderFlatOffice2016Colorful1
        DataAreaDefault1.BackColor = System.Drawing.SystemColors.Window
        DataAreaDefault1.CellType = GeneralCellType1
        DataAreaDefault1.ForeColor = System.Drawing.SystemColors.WindowText
        DataAreaDefault1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        DataAreaDefault1.Renderer = GeneralCellType1
        DataAreaDefault1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        DataAreaDefault1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.DefaultStyle = DataAreaDefault1
        FilterBarFlatOffice2016Colorful1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FilterBarFlatOffice2016Colorful1.CellType = FilterBarCellType1
        FilterBarFlatOffice2016Colorful1.ForeColor = System.Drawing.SystemColors.ControlText
        FilterBarFlatOffice2016Colorful1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FilterBarFlatOffice2016Colorful1.Renderer = FilterBarCellType1
        FilterBarFlatOffice2016Colorful1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FilterBarFlatOffice2016Colorful1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.FilterBarDefaultStyle = FilterBarFlatOffice2016Colorful1
        FilterBarHeaderFlatOffice2016Colo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FilterBarHeaderFlatOffice2016Colo.ForeColor = System.Drawing.SystemColors.ControlText
        FilterBarHeaderFlatOffice2016Colo.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FilterBarHeaderFlatOffice2016Colo.Renderer = FlatFilterBarHeaderRenderer1
        FilterBarHeaderFlatOffice2016Colo.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FilterBarHeaderFlatOffice2016Colo.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.FilterBarHeaderDefaultStyle = FilterBarHeaderFlatOffice2016Colo
        FlatFocusIndicatorRenderer1.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Custom1.FocusRenderer = FlatFocusIndicatorRenderer1
        FlatInterfaceRenderer1.ArrowColorDisabled = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        FlatInterfaceRenderer1.ArrowColorEnabled = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatInterfaceRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FlatInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FlatInterfaceRenderer1.RangeGroupBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FlatInterfaceRenderer1.SplitBarBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        FlatInterfaceRenderer1.SplitBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        FlatInterfaceRenderer1.SplitBoxBorderColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Custom1.InterfaceRenderer = FlatInterfaceRenderer1
        Custom1.Name = "CustomSkin2"
        RowHeaderFlatOffice2016Colorful1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        RowHeaderFlatOffice2016Colorful1.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderFlatOffice2016Colorful1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        RowHeaderFlatOffice2016Colorful1.Renderer = FlatRowHeaderRenderer1
        RowHeaderFlatOffice2016Colorful1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        RowHeaderFlatOffice2016Colorful1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Custom1.RowHeaderDefaultStyle = RowHeaderFlatOffice2016Colorful1
        ScrollBarRenderer8.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        ScrollBarRenderer8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ScrollBarRenderer8.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Custom1.ScrollBarRenderer = ScrollBarRenderer8
        Custom1.SelectionRenderer = New FarPoint.Win.Spread.GradientSelectionRenderer(System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(97, Byte), Integer)),
                System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(170, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Vertical, 0)
        FlatStatusBarSkin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        FlatStatusBarSkin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        FlatStatusBarSkin1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        FlatStatusBarSkin1.Name = "Office2016Colorful"
        FlatStatusBarSkin1.ZoomButtonHoverColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        FlatStatusBarSkin1.ZoomSliderColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        FlatStatusBarSkin1.ZoomSliderHoverColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        FlatStatusBarSkin1.ZoomSliderTrackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Custom1.StatusBarSkin = FlatStatusBarSkin1
        Me.sprOrder.Skin = Custom1
        Me.sprOrder.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {FilterBarGray, ColumnHeaderGray, RowHeaderGray, CornerGray, DataAreaGray, columnheader, filterbar, filterbarheader, columnfooter, rowheader, cornerheader, datadefault})
        Me.sprOrder.TabIndex = 175
        Me.sprOrder.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprOrder.VerticalScrollBar.Name = ""
        ScrollBarRenderer10.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        ScrollBarRenderer10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ScrollBarRenderer10.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprOrder.VerticalScrollBar.Renderer = ScrollBarRenderer10
        '
        'sprOrder_Sheet1
        '
        Me.sprOrder_Sheet1.Reset()
        Me.sprOrder_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOrder_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOrder_Sheet1.ColumnCount = 3
        Me.sprOrder_Sheet1.RowCount = 1
        Me.sprOrder_Sheet1.RowHeader.ColumnCount = 0
        Me.sprOrder_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprOrder_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprOrder_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방내역 (현재 오더에 작성된 첩약 리스트)"
        Me.sprOrder_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "순번"
        Me.sprOrder_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        CheckBoxCellType1.Picture.False = CType(resources.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed"), System.Drawing.Image)
        CheckBoxCellType1.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed"), System.Drawing.Image)
        Me.sprOrder_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprOrder_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOrder_Sheet1.Columns.Get(0).Label = "처방내역 (현재 오더에 작성된 첩약 리스트)"
        Me.sprOrder_Sheet1.Columns.Get(0).Locked = True
        Me.sprOrder_Sheet1.Columns.Get(0).Tag = "체크"
        Me.sprOrder_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOrder_Sheet1.Columns.Get(0).Width = 21.0!
        Me.sprOrder_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprOrder_Sheet1.Columns.Get(1).Locked = True
        Me.sprOrder_Sheet1.Columns.Get(1).Tag = "처방내역"
        Me.sprOrder_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOrder_Sheet1.Columns.Get(1).Width = 255.0!
        Me.sprOrder_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOrder_Sheet1.Columns.Get(2).Label = "순번"
        Me.sprOrder_Sheet1.Columns.Get(2).Locked = True
        Me.sprOrder_Sheet1.Columns.Get(2).Tag = "순번"
        Me.sprOrder_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOrder_Sheet1.Columns.Get(2).Width = 30.0!
        Me.sprOrder_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.DefaultStyle.Locked = False
        Me.sprOrder_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprOrder_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprOrder_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprOrder_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOrder_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOrder_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOrder_Sheet1.SheetCornerStyle.Locked = False
        Me.sprOrder_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprOrder_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOrder_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprOrder_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprOrder_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 572)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(329, 3)
        Me.Splitter1.TabIndex = 176
        Me.Splitter1.TabStop = False
        '
        'tabList
        '
        Me.tabList.ControlBox.CloseBox.Name = ""
        Me.tabList.ControlBox.MenuBox.Name = ""
        Me.tabList.ControlBox.Name = ""
        Me.tabList.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList.ControlBox.MenuBox, Me.tabList.ControlBox.CloseBox})
        Me.tabList.ControlBox.Visible = False
        Me.tabList.Controls.Add(Me.spnlHistory)
        Me.tabList.Controls.Add(Me.spnlUser)
        Me.tabList.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabList.Controls.Add(Me.SuperTabControlPanel3)
        Me.tabList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabList.Location = New System.Drawing.Point(0, 33)
        Me.tabList.Name = "tabList"
        Me.tabList.ReorderTabsEnabled = False
        Me.tabList.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabList.SelectedTabIndex = 0
        Me.tabList.Size = New System.Drawing.Size(329, 539)
        Me.tabList.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tabList.TabIndex = 177
        Me.tabList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiHistory, Me.stabiUser, Me.stabiBase, Me.SuperTabItem3})
        Me.tabList.Text = "SuperTabControl1"
        '
        'spnlHistory
        '
        Me.spnlHistory.Controls.Add(Me.pnlUser)
        Me.spnlHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spnlHistory.Location = New System.Drawing.Point(0, 28)
        Me.spnlHistory.Name = "spnlHistory"
        Me.spnlHistory.Size = New System.Drawing.Size(329, 511)
        Me.spnlHistory.TabIndex = 0
        Me.spnlHistory.TabItem = Me.stabiHistory
        '
        'pnlUser
        '
        Me.pnlUser.Controls.Add(Me.sprListUser)
        Me.pnlUser.Controls.Add(Me.Panel4)
        Me.pnlUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUser.Location = New System.Drawing.Point(0, 0)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(329, 511)
        Me.pnlUser.TabIndex = 1
        '
        'sprListUser
        '
        Me.sprListUser.AccessibleDescription = "sprListUser, Sheet1, Row 0, Column 0"
        Me.sprListUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprListUser.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprListUser.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprListUser.HorizontalScrollBar.Name = ""
        Me.sprListUser.HorizontalScrollBar.Renderer = Enhanced2
        Me.sprListUser.Location = New System.Drawing.Point(0, 64)
        Me.sprListUser.Name = "sprListUser"
        Me.sprListUser.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprListUser_Sheet1})
        Me.sprListUser.Size = New System.Drawing.Size(329, 447)
        Me.sprListUser.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprListUser.TabIndex = 64
        '
        'sprListUser_Sheet1
        '
        Me.sprListUser_Sheet1.Reset()
        Me.sprListUser_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprListUser_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprListUser_Sheet1.ColumnCount = 11
        Me.sprListUser_Sheet1.RowCount = 1
        Me.sprListUser_Sheet1.RowHeader.ColumnCount = 0
        Me.sprListUser_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprListUser_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprListUser_Sheet1.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprListUser_Sheet1.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Cells.Get(0, 10).Value = ""
        Me.sprListUser_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "약제"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "용량"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Gubun"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Bunryu1"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Bunryu2"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Volumn"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Danwi"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Header"
        Me.sprListUser_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "성분코드"
        Me.sprListUser_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprListUser_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprListUser_Sheet1.Columns.Get(0).Label = " "
        Me.sprListUser_Sheet1.Columns.Get(0).Locked = False
        Me.sprListUser_Sheet1.Columns.Get(0).Tag = " "
        Me.sprListUser_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprListUser_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprListUser_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprListUser_Sheet1.Columns.Get(1).Label = "약제"
        Me.sprListUser_Sheet1.Columns.Get(1).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(1).Tag = "약제"
        Me.sprListUser_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(1).Width = 180.0!
        Me.sprListUser_Sheet1.Columns.Get(2).CellType = TextCellType6
        Me.sprListUser_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(2).Label = "용량"
        Me.sprListUser_Sheet1.Columns.Get(2).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(2).Tag = "용량"
        Me.sprListUser_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(2).Width = 46.0!
        Me.sprListUser_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(3).Label = "코드"
        Me.sprListUser_Sheet1.Columns.Get(3).Tag = "코드"
        Me.sprListUser_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(4).Label = "Gubun"
        Me.sprListUser_Sheet1.Columns.Get(4).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(4).Tag = "Gubun"
        Me.sprListUser_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(5).CellType = TextCellType7
        Me.sprListUser_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(5).Label = "Bunryu1"
        Me.sprListUser_Sheet1.Columns.Get(5).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(5).Tag = "Bunryu1"
        Me.sprListUser_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(6).Label = "Bunryu2"
        Me.sprListUser_Sheet1.Columns.Get(6).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(6).Tag = "Bunryu2"
        Me.sprListUser_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(7).Label = "Volumn"
        Me.sprListUser_Sheet1.Columns.Get(7).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(7).Tag = "Volumn"
        Me.sprListUser_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(8).Label = "Danwi"
        Me.sprListUser_Sheet1.Columns.Get(8).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(8).Tag = "Danwi"
        Me.sprListUser_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(9).Label = "Header"
        Me.sprListUser_Sheet1.Columns.Get(9).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(9).Tag = "Header"
        Me.sprListUser_Sheet1.Columns.Get(10).CellType = TextCellType8
        Me.sprListUser_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprListUser_Sheet1.Columns.Get(10).Label = "성분코드"
        Me.sprListUser_Sheet1.Columns.Get(10).Locked = True
        Me.sprListUser_Sheet1.Columns.Get(10).Tag = "성분코드"
        Me.sprListUser_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprListUser_Sheet1.Columns.Get(10).Width = 87.0!
        Me.sprListUser_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.DefaultStyle.Locked = False
        Me.sprListUser_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprListUser_Sheet1.Protect = True
        Me.sprListUser_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprListUser_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprListUser_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprListUser_Sheet1.SheetCornerStyle.Locked = False
        Me.sprListUser_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprListUser_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprListUser_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprListUser_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.cmbPeriod)
        Me.Panel4.Controls.Add(Me.btnSearch)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.cmbSearchUser)
        Me.Panel4.Controls.Add(Me.txtSearchUser)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(329, 64)
        Me.Panel4.TabIndex = 59
        '
        'cmbPeriod
        '
        Me.cmbPeriod.DisplayMember = "Text"
        Me.cmbPeriod.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPeriod.FormattingEnabled = True
        Me.cmbPeriod.ItemHeight = 15
        Me.cmbPeriod.Location = New System.Drawing.Point(47, 34)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Size = New System.Drawing.Size(89, 21)
        Me.cmbPeriod.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbPeriod.TabIndex = 60
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSearch.Location = New System.Drawing.Point(143, 32)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSearch.Size = New System.Drawing.Size(77, 26)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch.Symbol = ChrW(&HF002)
        Me.btnSearch.SymbolSize = 12.0!
        Me.btnSearch.TabIndex = 59
        Me.btnSearch.Text = "조회"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(13, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "기간"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(13, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 12)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "검색"
        '
        'cmbSearchUser
        '
        Me.cmbSearchUser.DisplayMember = "Text"
        Me.cmbSearchUser.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearchUser.FormattingEnabled = True
        Me.cmbSearchUser.ItemHeight = 15
        Me.cmbSearchUser.Location = New System.Drawing.Point(48, 5)
        Me.cmbSearchUser.Name = "cmbSearchUser"
        Me.cmbSearchUser.Size = New System.Drawing.Size(89, 21)
        Me.cmbSearchUser.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSearchUser.TabIndex = 54
        '
        'txtSearchUser
        '
        '
        '
        '
        Me.txtSearchUser.Border.Class = "TextBoxBorder"
        Me.txtSearchUser.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearchUser.Location = New System.Drawing.Point(142, 5)
        Me.txtSearchUser.Name = "txtSearchUser"
        Me.txtSearchUser.PreventEnterBeep = True
        Me.txtSearchUser.Size = New System.Drawing.Size(178, 21)
        Me.txtSearchUser.TabIndex = 53
        '
        'stabiHistory
        '
        Me.stabiHistory.AttachedControl = Me.spnlHistory
        Me.stabiHistory.GlobalItem = False
        Me.stabiHistory.Name = "stabiHistory"
        Me.stabiHistory.Text = "과거력"
        '
        'spnlUser
        '
        Me.spnlUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spnlUser.Location = New System.Drawing.Point(0, 28)
        Me.spnlUser.Name = "spnlUser"
        Me.spnlUser.Size = New System.Drawing.Size(329, 511)
        Me.spnlUser.TabIndex = 1
        Me.spnlUser.TabItem = Me.stabiUser
        '
        'stabiUser
        '
        Me.stabiUser.AttachedControl = Me.spnlUser
        Me.stabiUser.GlobalItem = False
        Me.stabiUser.Name = "stabiUser"
        Me.stabiUser.Text = "사용자처방"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprSymptom)
        Me.SuperTabControlPanel2.Controls.Add(Me.sprList)
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel2.Controls.Add(Me.Bar)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(329, 511)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.stabiBase
        '
        'sprSymptom
        '
        Me.sprSymptom.AccessibleDescription = "sprSymptom, Sheet1, Row 0, Column 0, "
        Me.sprSymptom.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSymptom.HorizontalScrollBar.Name = ""
        ScrollBarRenderer17.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        ScrollBarRenderer17.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        ScrollBarRenderer17.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        ScrollBarRenderer17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        ScrollBarRenderer17.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.sprSymptom.HorizontalScrollBar.Renderer = ScrollBarRenderer17
        Me.sprSymptom.Location = New System.Drawing.Point(157, 80)
        Me.sprSymptom.Name = "sprSymptom"
        Me.sprSymptom.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSymptom_Sheet1})
        Me.sprSymptom.Size = New System.Drawing.Size(171, 453)
        Me.sprSymptom.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016DarkGray
        Me.sprSymptom.TabIndex = 58
        Me.sprSymptom.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSymptom.VerticalScrollBar.Name = ""
        ScrollBarRenderer18.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        ScrollBarRenderer18.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        ScrollBarRenderer18.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        ScrollBarRenderer18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        ScrollBarRenderer18.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.sprSymptom.VerticalScrollBar.Renderer = ScrollBarRenderer18
        Me.sprSymptom.Visible = False
        '
        'sprSymptom_Sheet1
        '
        Me.sprSymptom_Sheet1.Reset()
        Me.sprSymptom_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSymptom_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSymptom_Sheet1.ColumnCount = 3
        Me.sprSymptom_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSymptom_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSymptom_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "증상"
        Me.sprSymptom_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "한문"
        Me.sprSymptom_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "코드"
        Me.sprSymptom_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.Columns.Get(0).CellType = TextCellType9
        Me.sprSymptom_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSymptom_Sheet1.Columns.Get(0).Label = "증상"
        Me.sprSymptom_Sheet1.Columns.Get(0).Locked = True
        Me.sprSymptom_Sheet1.Columns.Get(0).Tag = "증상"
        Me.sprSymptom_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSymptom_Sheet1.Columns.Get(0).Width = 150.0!
        Me.sprSymptom_Sheet1.Columns.Get(1).CellType = TextCellType10
        Me.sprSymptom_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSymptom_Sheet1.Columns.Get(1).Label = "한문"
        Me.sprSymptom_Sheet1.Columns.Get(1).Locked = True
        Me.sprSymptom_Sheet1.Columns.Get(1).Tag = "한문"
        Me.sprSymptom_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSymptom_Sheet1.Columns.Get(1).Width = 150.0!
        Me.sprSymptom_Sheet1.Columns.Get(2).CellType = TextCellType11
        Me.sprSymptom_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSymptom_Sheet1.Columns.Get(2).Label = "코드"
        Me.sprSymptom_Sheet1.Columns.Get(2).Locked = True
        Me.sprSymptom_Sheet1.Columns.Get(2).Tag = "코드"
        Me.sprSymptom_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSymptom_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.DefaultStyle.Locked = False
        Me.sprSymptom_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSymptom_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSymptom_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSymptom_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSymptom_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016DarkGray"
        Me.sprSymptom_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSymptom_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSymptom_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0"
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        Me.sprList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.sprList.Location = New System.Drawing.Point(0, 80)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(329, 411)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprList.TabIndex = 57
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 13
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.RowHeader.ColumnCount = 0
        Me.sprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "약제"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "참고문헌"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "약제코드"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "chCode"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Gubun"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "분류1"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Volumn"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Danwi"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Header"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "한자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "참고사항"
        Me.sprList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.Columns.Get(0).CellType = TextCellType12
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(0).Label = " "
        Me.sprList_Sheet1.Columns.Get(0).Locked = False
        Me.sprList_Sheet1.Columns.Get(0).Tag = " "
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprList_Sheet1.Columns.Get(1).CellType = TextCellType13
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(1).Label = " "
        Me.sprList_Sheet1.Columns.Get(1).Locked = False
        Me.sprList_Sheet1.Columns.Get(1).Tag = " "
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 20.0!
        Me.sprList_Sheet1.Columns.Get(2).CellType = TextCellType14
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(2).Label = "약제"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "약제"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 180.0!
        Me.sprList_Sheet1.Columns.Get(3).CellType = TextCellType15
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Label = "참고문헌"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "참고문헌"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 76.0!
        Me.sprList_Sheet1.Columns.Get(4).CellType = TextCellType16
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Label = "약제코드"
        Me.sprList_Sheet1.Columns.Get(4).Tag = "약제코드"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).CellType = TextCellType17
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Label = "chCode"
        Me.sprList_Sheet1.Columns.Get(5).Tag = "chCode"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).CellType = TextCellType18
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Label = "Gubun"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "Gubun"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).CellType = TextCellType19
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Label = "분류1"
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "분류1"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).CellType = TextCellType20
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Label = "Volumn"
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).Tag = "Volumn"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).CellType = TextCellType21
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Label = "Danwi"
        Me.sprList_Sheet1.Columns.Get(9).Locked = True
        Me.sprList_Sheet1.Columns.Get(9).Tag = "Danwi"
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(10).CellType = TextCellType22
        Me.sprList_Sheet1.Columns.Get(10).Label = "Header"
        Me.sprList_Sheet1.Columns.Get(10).Locked = True
        Me.sprList_Sheet1.Columns.Get(10).Tag = "Header"
        Me.sprList_Sheet1.Columns.Get(11).CellType = TextCellType23
        Me.sprList_Sheet1.Columns.Get(11).Label = "한자"
        Me.sprList_Sheet1.Columns.Get(11).Locked = True
        Me.sprList_Sheet1.Columns.Get(11).Tag = "한자"
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprList_Sheet1.Columns.Get(12).CellType = TextCellType24
        Me.sprList_Sheet1.Columns.Get(12).Label = "참고사항"
        Me.sprList_Sheet1.Columns.Get(12).Locked = True
        Me.sprList_Sheet1.Columns.Get(12).Tag = "참고사항"
        Me.sprList_Sheet1.Columns.Get(12).Width = 262.0!
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprList_Sheet1.Protect = True
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.cmbBunryu2)
        Me.Panel2.Controls.Add(Me.lblGubun)
        Me.Panel2.Controls.Add(Me.cmbBunryu1)
        Me.Panel2.Controls.Add(Me.cmbGubun)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cmbSearch)
        Me.Panel2.Controls.Add(Me.txtSearch)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(329, 80)
        Me.Panel2.TabIndex = 56
        '
        'cmbBunryu2
        '
        Me.cmbBunryu2.DisplayMember = "Text"
        Me.cmbBunryu2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBunryu2.FormattingEnabled = True
        Me.cmbBunryu2.ItemHeight = 15
        Me.cmbBunryu2.Location = New System.Drawing.Point(187, 29)
        Me.cmbBunryu2.Name = "cmbBunryu2"
        Me.cmbBunryu2.Size = New System.Drawing.Size(133, 21)
        Me.cmbBunryu2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbBunryu2.TabIndex = 55
        '
        'lblGubun
        '
        Me.lblGubun.AutoSize = True
        Me.lblGubun.BackColor = System.Drawing.Color.Transparent
        Me.lblGubun.Location = New System.Drawing.Point(1, 8)
        Me.lblGubun.Name = "lblGubun"
        Me.lblGubun.Size = New System.Drawing.Size(41, 12)
        Me.lblGubun.TabIndex = 45
        Me.lblGubun.Text = "처방집"
        '
        'cmbBunryu1
        '
        Me.cmbBunryu1.DisplayMember = "Text"
        Me.cmbBunryu1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBunryu1.FormattingEnabled = True
        Me.cmbBunryu1.ItemHeight = 15
        Me.cmbBunryu1.Location = New System.Drawing.Point(48, 29)
        Me.cmbBunryu1.Name = "cmbBunryu1"
        Me.cmbBunryu1.Size = New System.Drawing.Size(133, 21)
        Me.cmbBunryu1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbBunryu1.TabIndex = 47
        '
        'cmbGubun
        '
        Me.cmbGubun.DisplayMember = "Text"
        Me.cmbGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGubun.FormattingEnabled = True
        Me.cmbGubun.ItemHeight = 15
        Me.cmbGubun.Location = New System.Drawing.Point(48, 4)
        Me.cmbGubun.Name = "cmbGubun"
        Me.cmbGubun.Size = New System.Drawing.Size(133, 21)
        Me.cmbGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbGubun.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(13, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "분류"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(13, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "검색"
        '
        'cmbSearch
        '
        Me.cmbSearch.DisplayMember = "Text"
        Me.cmbSearch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.ItemHeight = 15
        Me.cmbSearch.Location = New System.Drawing.Point(48, 54)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(89, 21)
        Me.cmbSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSearch.TabIndex = 54
        '
        'txtSearch
        '
        '
        '
        '
        Me.txtSearch.Border.Class = "TextBoxBorder"
        Me.txtSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearch.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtSearch.ButtonCustom.SymbolColor = System.Drawing.Color.Blue
        Me.txtSearch.ButtonCustom.Visible = True
        Me.txtSearch.Location = New System.Drawing.Point(142, 54)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PreventEnterBeep = True
        Me.txtSearch.Size = New System.Drawing.Size(178, 21)
        Me.txtSearch.TabIndex = 53
        '
        'Bar
        '
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 491)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(329, 20)
        Me.Bar.TabIndex = 55
        Me.Bar.Text = "ProgressBarX1"
        '
        'stabiBase
        '
        Me.stabiBase.AttachedControl = Me.SuperTabControlPanel2
        Me.stabiBase.GlobalItem = False
        Me.stabiBase.Name = "stabiBase"
        Me.stabiBase.Text = "기본처방"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.sprYakjae)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(329, 511)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'sprYakjae
        '
        Me.sprYakjae.AccessibleDescription = "sprYakjae, Sheet1, Row 0, Column 0, "
        Me.sprYakjae.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprYakjae.FocusRenderer = EnhancedFocusIndicatorRenderer1
    End Sub

End Class
