<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHTreatment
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
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.spr_HTreatment = New FarPoint.Win.Spread.FpSpread()
        Me.spr_HTreatment_당일내역 = New FarPoint.Win.Spread.SheetView()
        Me.spr_HTreatment_과거력 = New FarPoint.Win.Spread.SheetView()
        Me.stab_SubMenu = New DevComponents.DotNetBar.SuperTabStrip()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        CType(Me.spr_HTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HTreatment_당일내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HTreatment_과거력, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stab_SubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spr_HTreatment
        '
        Me.spr_HTreatment.AccessibleDescription = "spr_HTreatment, 당일내역, Row 0, Column 0, 간호.처치"
        Me.spr_HTreatment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_HTreatment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_HTreatment.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_HTreatment.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_HTreatment.HorizontalScrollBar.Name = ""
        Me.spr_HTreatment.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_HTreatment.HorizontalScrollBar.TabIndex = 1
        Me.spr_HTreatment.Location = New System.Drawing.Point(0, 26)
        Me.spr_HTreatment.Name = "spr_HTreatment"
        Me.spr_HTreatment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_HTreatment_당일내역, Me.spr_HTreatment_과거력})
        Me.spr_HTreatment.Size = New System.Drawing.Size(1015, 527)
        Me.spr_HTreatment.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_HTreatment.TabIndex = 63
        Me.spr_HTreatment.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.spr_HTreatment.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_HTreatment.VerticalScrollBar.Name = ""
        Me.spr_HTreatment.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_HTreatment.VerticalScrollBar.TabIndex = 19
        Me.spr_HTreatment.SetViewportTopRow(1, 0, 13)
        '
        'spr_HTreatment_당일내역
        '
        Me.spr_HTreatment_당일내역.Reset()
        Me.spr_HTreatment_당일내역.SheetName = "당일내역"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_HTreatment_당일내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HTreatment_당일내역.ColumnCount = 15
        Me.spr_HTreatment_당일내역.RowCount = 36
        Me.spr_HTreatment_당일내역.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(0, 0).RowSpan = 6
        Me.spr_HTreatment_당일내역.Cells.Get(0, 0).Value = "간호.처치"
        Me.spr_HTreatment_당일내역.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(0, 1).Value = "구강,세발,간호"
        Me.spr_HTreatment_당일내역.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(1, 1).Value = "좌욕 Sitz Bath"
        Me.spr_HTreatment_당일내역.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(2, 1).Value = "체위변경 Position Change"
        Me.spr_HTreatment_당일내역.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(3, 1).Value = "회음부간호 Perineal Care"
        Me.spr_HTreatment_당일내역.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(4, 1).Value = "통목욕 Tub Bath"
        Me.spr_HTreatment_당일내역.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(5, 1).Value = "침상목욕 Bed Bath"
        Me.spr_HTreatment_당일내역.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(6, 0).RowSpan = 9
        Me.spr_HTreatment_당일내역.Cells.Get(6, 0).Value = "운동,물리치료"
        Me.spr_HTreatment_당일내역.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(6, 1).Value = "Ambulation /BR/ABR"
        Me.spr_HTreatment_당일내역.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(7, 1).Value = "Walker,Wheelchair,Crutch"
        Me.spr_HTreatment_당일내역.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(8, 1).Value = "표층열치료"
        Me.spr_HTreatment_당일내역.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(9, 1).Value = "한냉치료"
        Me.spr_HTreatment_당일내역.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(10, 1).Value = "초음파치료"
        Me.spr_HTreatment_당일내역.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(11, 1).Value = "자외선치료"
        Me.spr_HTreatment_당일내역.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(12, 1).Value = "단순운동 S Exersize"
        Me.spr_HTreatment_당일내역.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(13, 1).Value = "TENS(간접파)"
        Me.spr_HTreatment_당일내역.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(14, 1).Value = "Massage(맛사지치료)"
        Me.spr_HTreatment_당일내역.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(15, 0).RowSpan = 6
        Me.spr_HTreatment_당일내역.Cells.Get(15, 0).Value = "영양,수액"
        Me.spr_HTreatment_당일내역.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(15, 1).Value = "L-Tube 삽입 및 기능관리"
        Me.spr_HTreatment_당일내역.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(16, 1).Value = "비위관영양"
        Me.spr_HTreatment_당일내역.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(17, 1).Value = "수액세트교환"
        Me.spr_HTreatment_당일내역.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(18, 1).Value = "IV route 교환"
        Me.spr_HTreatment_당일내역.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(19, 1).Value = "Heparin Cap 교환"
        Me.spr_HTreatment_당일내역.Cells.Get(20, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(20, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(20, 1).Value = "Infusion Pump"
        Me.spr_HTreatment_당일내역.Cells.Get(21, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(21, 0).RowSpan = 8
        Me.spr_HTreatment_당일내역.Cells.Get(21, 0).Value = "배농.배액"
        Me.spr_HTreatment_당일내역.Cells.Get(21, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(21, 1).Value = "Foley cath(유치카테타)"
        Me.spr_HTreatment_당일내역.Cells.Get(22, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(22, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(22, 1).Value = "L-tube irrigation"
        Me.spr_HTreatment_당일내역.Cells.Get(23, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(23, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(23, 1).Value = "도뇨 Nelaton-catheter"
        Me.spr_HTreatment_당일내역.Cells.Get(24, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(24, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(24, 1).Value = "장루처치 Stoma care"
        Me.spr_HTreatment_당일내역.Cells.Get(25, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(25, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(25, 1).Value = "방광 및 요동 세척"
        Me.spr_HTreatment_당일내역.Cells.Get(26, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(26, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(26, 1).Value = "튜브배액감시 Natural drain"
        Me.spr_HTreatment_당일내역.Cells.Get(27, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(27, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(27, 1).Value = "흡입배농배액 Suction drain"
        Me.spr_HTreatment_당일내역.Cells.Get(28, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(28, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(28, 1).Value = "직장내삽관 Rectal tube"
        Me.spr_HTreatment_당일내역.Cells.Get(29, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(29, 0).RowSpan = 2
        Me.spr_HTreatment_당일내역.Cells.Get(29, 0).Value = "환기및 호흡"
        Me.spr_HTreatment_당일내역.Cells.Get(29, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(29, 1).Value = "가습기 적용"
        Me.spr_HTreatment_당일내역.Cells.Get(30, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(30, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(30, 1).Value = "Inhalation Tx(Nebulizer)"
        Me.spr_HTreatment_당일내역.Cells.Get(31, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(31, 0).RowSpan = 5
        Me.spr_HTreatment_당일내역.Cells.Get(31, 0).Value = "드레싱"
        Me.spr_HTreatment_당일내역.Cells.Get(31, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Cells.Get(31, 1).Value = "욕창/염증성 드레싱 W.D"
        Me.spr_HTreatment_당일내역.Cells.Get(32, 1).Value = "열상/좌상 단순 드레싱 S.D"
        Me.spr_HTreatment_당일내역.Cells.Get(33, 1).Value = "약물 enema"
        Me.spr_HTreatment_당일내역.Cells.Get(34, 1).Value = "분변제거 finger enema"
        Me.spr_HTreatment_당일내역.Cells.Get(35, 1).Value = "글리세린등 일반 enema"
        Me.spr_HTreatment_당일내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_당일내역.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_HTreatment_당일내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_당일내역.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_당일내역.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HTreatment_당일내역.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 0).Value = "시행분류"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 1).Value = "시행명칭"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 2).Value = "시행"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 3).Value = "시간"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 4).Value = "관련코드"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 5).Value = "관련코드명"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 6).Value = "용량"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 7).Value = "구분"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 8).Value = "시행코드"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 9).Value = "jyauto"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 10).Value = "fe"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 11).Value = "ntpcdup"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 12).Value = "count"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 13).Value = "ntpsauto"
        Me.spr_HTreatment_당일내역.ColumnHeader.Cells.Get(0, 14).Value = "nsauto"
        Me.spr_HTreatment_당일내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_당일내역.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_HTreatment_당일내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_당일내역.Columns.Get(0).Label = "시행분류"
        Me.spr_HTreatment_당일내역.Columns.Get(0).Locked = False
        Me.spr_HTreatment_당일내역.Columns.Get(0).Width = 95.0!
        Me.spr_HTreatment_당일내역.Columns.Get(1).Label = "시행명칭"
        Me.spr_HTreatment_당일내역.Columns.Get(1).Locked = False
        Me.spr_HTreatment_당일내역.Columns.Get(1).Width = 210.0!
        Me.spr_HTreatment_당일내역.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.spr_HTreatment_당일내역.Columns.Get(2).CellType = CheckBoxCellType1
        Me.spr_HTreatment_당일내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.Columns.Get(2).Label = "시행"
        Me.spr_HTreatment_당일내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.Columns.Get(2).Width = 31.0!
        Me.spr_HTreatment_당일내역.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.spr_HTreatment_당일내역.Columns.Get(3).Label = "시간"
        Me.spr_HTreatment_당일내역.Columns.Get(3).Width = 69.0!
        Me.spr_HTreatment_당일내역.Columns.Get(4).Label = "관련코드"
        Me.spr_HTreatment_당일내역.Columns.Get(4).Width = 70.0!
        Me.spr_HTreatment_당일내역.Columns.Get(5).Label = "관련코드명"
        Me.spr_HTreatment_당일내역.Columns.Get(5).Width = 151.0!
        Me.spr_HTreatment_당일내역.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.spr_HTreatment_당일내역.Columns.Get(6).Label = "용량"
        Me.spr_HTreatment_당일내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_당일내역.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_HTreatment_당일내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_당일내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_HTreatment_당일내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_HTreatment_당일내역.RowHeader.Columns.Default.Resizable = False
        Me.spr_HTreatment_당일내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_당일내역.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HTreatment_당일내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_당일내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_당일내역.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_당일내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HTreatment_당일내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '  Setting formulas and custom names requires the R1C1 reference style be used
        Me.spr_HTreatment_당일내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr_HTreatment_과거력
        '
        Me.spr_HTreatment_과거력.Reset()
        Me.spr_HTreatment_과거력.SheetName = "과거력"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_HTreatment_과거력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HTreatment_과거력.ColumnCount = 2
        Me.spr_HTreatment_과거력.RowCount = 38
        Me.spr_HTreatment_과거력.Cells.Get(0, 0).ColumnSpan = 2
        Me.spr_HTreatment_과거력.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(0, 0).Value = "년            월            일"
        Me.spr_HTreatment_과거력.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(1, 0).ColumnSpan = 2
        Me.spr_HTreatment_과거력.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(1, 0).Value = "시       행        구      분"
        Me.spr_HTreatment_과거력.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(2, 0).RowSpan = 6
        Me.spr_HTreatment_과거력.Cells.Get(2, 0).Value = "간호.처치"
        Me.spr_HTreatment_과거력.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(2, 1).Value = "구강,세발,간호"
        Me.spr_HTreatment_과거력.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(3, 1).Value = "좌욕 Sitz Bath"
        Me.spr_HTreatment_과거력.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(4, 1).Value = "체위변경 Position Change"
        Me.spr_HTreatment_과거력.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(5, 1).Value = "회음부간호 Perineal Care"
        Me.spr_HTreatment_과거력.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(6, 1).Value = "통목욕 Tub Bath"
        Me.spr_HTreatment_과거력.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(7, 1).Value = "침상목욕 Bed Bath"
        Me.spr_HTreatment_과거력.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(8, 0).RowSpan = 9
        Me.spr_HTreatment_과거력.Cells.Get(8, 0).Value = "운동,물리치료"
        Me.spr_HTreatment_과거력.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(8, 1).Value = "Ambulation /BR/ABR"
        Me.spr_HTreatment_과거력.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(9, 1).Value = "Walker,Wheelchair,Crutch"
        Me.spr_HTreatment_과거력.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(10, 1).Value = "표층열치료"
        Me.spr_HTreatment_과거력.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(11, 1).Value = "한냉치료"
        Me.spr_HTreatment_과거력.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(12, 1).Value = "초음파치료"
        Me.spr_HTreatment_과거력.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(13, 1).Value = "자외선치료"
        Me.spr_HTreatment_과거력.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(14, 1).Value = "단순운동 S Exersize"
        Me.spr_HTreatment_과거력.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(15, 1).Value = "TENS(간접파)"
        Me.spr_HTreatment_과거력.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(16, 1).Value = "Massage(맛사지치료)"
        Me.spr_HTreatment_과거력.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(17, 0).RowSpan = 6
        Me.spr_HTreatment_과거력.Cells.Get(17, 0).Value = "영양,수액"
        Me.spr_HTreatment_과거력.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(17, 1).Value = "L-Tube 삽입 및 기능관리"
        Me.spr_HTreatment_과거력.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(18, 1).Value = "비위관영양"
        Me.spr_HTreatment_과거력.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(19, 1).Value = "수액세트교환"
        Me.spr_HTreatment_과거력.Cells.Get(20, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(20, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(20, 1).Value = "IV route 교환"
        Me.spr_HTreatment_과거력.Cells.Get(21, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(21, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(21, 1).Value = "Heparin Cap 교환"
        Me.spr_HTreatment_과거력.Cells.Get(22, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(22, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(22, 1).Value = "Infusion Pump"
        Me.spr_HTreatment_과거력.Cells.Get(23, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(23, 0).RowSpan = 8
        Me.spr_HTreatment_과거력.Cells.Get(23, 0).Value = "배농.배액"
        Me.spr_HTreatment_과거력.Cells.Get(23, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(23, 1).Value = "Foley cath(유치카테타)"
        Me.spr_HTreatment_과거력.Cells.Get(24, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(24, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(24, 1).Value = "L-tube irrigation"
        Me.spr_HTreatment_과거력.Cells.Get(25, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(25, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(25, 1).Value = "도뇨 Nelaton-catheter"
        Me.spr_HTreatment_과거력.Cells.Get(26, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(26, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(26, 1).Value = "장루처치 Stoma care"
        Me.spr_HTreatment_과거력.Cells.Get(27, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(27, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(27, 1).Value = "방광 및 요동 세척"
        Me.spr_HTreatment_과거력.Cells.Get(28, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(28, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(28, 1).Value = "튜브배액감시 Natural drain"
        Me.spr_HTreatment_과거력.Cells.Get(29, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(29, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(29, 1).Value = "흡입배농배액 Suction drain"
        Me.spr_HTreatment_과거력.Cells.Get(30, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(30, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(30, 1).Value = "직장내삽관 Rectal tube"
        Me.spr_HTreatment_과거력.Cells.Get(31, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(31, 0).RowSpan = 2
        Me.spr_HTreatment_과거력.Cells.Get(31, 0).Value = "환기및 호흡"
        Me.spr_HTreatment_과거력.Cells.Get(31, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(31, 1).Value = "가습기 적용"
        Me.spr_HTreatment_과거력.Cells.Get(32, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(32, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(32, 1).Value = "Inhalation Tx(Nebulizer)"
        Me.spr_HTreatment_과거력.Cells.Get(33, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(33, 0).RowSpan = 5
        Me.spr_HTreatment_과거력.Cells.Get(33, 0).Value = "드레싱"
        Me.spr_HTreatment_과거력.Cells.Get(33, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.Cells.Get(33, 1).Value = "욕창/염증성 드레싱 W.D"
        Me.spr_HTreatment_과거력.Cells.Get(34, 1).Value = "열상/좌상 단순 드레싱 S.D"
        Me.spr_HTreatment_과거력.Cells.Get(35, 1).Value = "약물 enema"
        Me.spr_HTreatment_과거력.Cells.Get(36, 1).Value = "분변제거 finger enema"
        Me.spr_HTreatment_과거력.Cells.Get(37, 1).Value = "글리세린등 일반 enema"
        Me.spr_HTreatment_과거력.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_과거력.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_HTreatment_과거력.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_과거력.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_과거력.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HTreatment_과거력.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_과거력.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_과거력.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_HTreatment_과거력.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_과거력.Columns.Get(0).Width = 95.0!
        Me.spr_HTreatment_과거력.Columns.Get(1).Width = 210.0!
        Me.spr_HTreatment_과거력.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_과거력.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_HTreatment_과거력.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HTreatment_과거력.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_HTreatment_과거력.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_HTreatment_과거력.RowHeader.Columns.Default.Resizable = False
        Me.spr_HTreatment_과거력.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_과거력.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HTreatment_과거력.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HTreatment_과거력.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HTreatment_과거력.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HTreatment_과거력.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HTreatment_과거력.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '  Setting formulas and custom names requires the R1C1 reference style be used
        Me.spr_HTreatment_과거력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'stab_SubMenu
        '
        Me.stab_SubMenu.AutoSelectAttachedControl = False
        Me.stab_SubMenu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.stab_SubMenu.ContainerControlProcessDialogKey = True
        Me.stab_SubMenu.ControlBox.CloseBox.Name = ""
        Me.stab_SubMenu.ControlBox.MenuBox.Name = ""
        Me.stab_SubMenu.ControlBox.MenuBox.Visible = False
        Me.stab_SubMenu.ControlBox.Name = ""
        Me.stab_SubMenu.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stab_SubMenu.ControlBox.MenuBox, Me.stab_SubMenu.ControlBox.CloseBox})
        Me.stab_SubMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.stab_SubMenu.HorizontalText = False
        Me.stab_SubMenu.Location = New System.Drawing.Point(0, 0)
        Me.stab_SubMenu.Name = "stab_SubMenu"
        Me.stab_SubMenu.ReorderTabsEnabled = True
        Me.stab_SubMenu.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.stab_SubMenu.SelectedTabIndex = 0
        Me.stab_SubMenu.Size = New System.Drawing.Size(1015, 26)
        Me.stab_SubMenu.TabCloseButtonHot = Nothing
        Me.stab_SubMenu.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.stab_SubMenu.TabIndex = 62
        Me.stab_SubMenu.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem5, Me.SuperTabItem6})
        Me.stab_SubMenu.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.stab_SubMenu.Text = "SuperTabStrip1"
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "당일내역"
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "과거력"
        '
        'frmHTreatment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1015, 553)
        Me.Controls.Add(Me.spr_HTreatment)
        Me.Controls.Add(Me.stab_SubMenu)
        Me.Name = "frmHTreatment"
        Me.Text = "frmHTreatment"
        CType(Me.spr_HTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HTreatment_당일내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HTreatment_과거력, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stab_SubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents spr_HTreatment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_HTreatment_당일내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_HTreatment_과거력 As FarPoint.Win.Spread.SheetView
    Friend WithEvents stab_SubMenu As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
End Class
