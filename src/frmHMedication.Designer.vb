<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHMedication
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Solid, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHMedication))
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType10 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType11 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType12 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.stab_SubMenu = New DevComponents.DotNetBar.SuperTabStrip()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.com_mNurse = New DevComponents.DotNetBar.ComboBoxItem()
        Me.spr_HMedication = New FarPoint.Win.Spread.FpSpread()
        Me.spr_HMedication_당일내역 = New FarPoint.Win.Spread.SheetView()
        Me.spr_HMedication_과거내역 = New FarPoint.Win.Spread.SheetView()
        CType(Me.stab_SubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HMedication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HMedication_당일내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HMedication_과거내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'stab_SubMenu
        '
        Me.stab_SubMenu.AutoSelectAttachedControl = False
        Me.stab_SubMenu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.stab_SubMenu.ContainerControlProcessDialogKey = True
        Me.stab_SubMenu.ControlBox.CloseBox.Name = ""
        ' 
        ' 
        ' 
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
        Me.stab_SubMenu.SelectedTabIndex = 1
        Me.stab_SubMenu.Size = New System.Drawing.Size(946, 26)
        Me.stab_SubMenu.TabCloseButtonHot = Nothing
        Me.stab_SubMenu.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.stab_SubMenu.TabIndex = 63
        Me.stab_SubMenu.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem5, Me.SuperTabItem6, Me.LabelItem1, Me.com_mNurse})
        Me.stab_SubMenu.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.BackstageOffice2010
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
        'LabelItem1
        '
        Me.LabelItem1.BeginGroup = True
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "담당간호사"
        '
        'com_mNurse
        '
        Me.com_mNurse.ComboWidth = 100
        Me.com_mNurse.DropDownHeight = 106
        Me.com_mNurse.ItemHeight = 16
        Me.com_mNurse.Name = "com_mNurse"
        '
        'spr_HMedication
        '
        Me.spr_HMedication.AccessibleDescription = "spr_HMedication, 당일내역, Row 0, Column 0, "
        Me.spr_HMedication.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_HMedication.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_HMedication.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_HMedication.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_HMedication.HorizontalScrollBar.Name = ""
        Me.spr_HMedication.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_HMedication.HorizontalScrollBar.TabIndex = 20
        Me.spr_HMedication.Location = New System.Drawing.Point(0, 26)
        Me.spr_HMedication.Name = "spr_HMedication"
        Me.spr_HMedication.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_HMedication_당일내역, Me.spr_HMedication_과거내역})
        Me.spr_HMedication.Size = New System.Drawing.Size(946, 506)
        Me.spr_HMedication.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_HMedication.TabIndex = 64
        Me.spr_HMedication.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.spr_HMedication.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_HMedication.VerticalScrollBar.Name = ""
        Me.spr_HMedication.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_HMedication.VerticalScrollBar.TabIndex = 21
        Me.spr_HMedication.SetActiveViewport(1, -1, -1)
        '
        'spr_HMedication_당일내역
        '
        Me.spr_HMedication_당일내역.Reset()
        Me.spr_HMedication_당일내역.SheetName = "당일내역"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_HMedication_당일내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HMedication_당일내역.ColumnCount = 31
        Me.spr_HMedication_당일내역.RowCount = 50
        Me.spr_HMedication_당일내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_당일내역.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_HMedication_당일내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_당일내역.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_당일내역.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HMedication_당일내역.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 1).Value = "처방명칭"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 2).Value = "항"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 3).Value = "목"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 4).Value = "용법"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 5).Value = "횟수"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 6).Value = "참고"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 7).Value = "일투"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 8).Value = "C"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 9).Value = "간호사"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 10).Value = "시간"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 11).Value = "C"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 12).Value = "간호사"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 13).Value = "시간"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 14).Value = "C"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 15).Value = "간호사"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 16).Value = "시간"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 17).Value = "C"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 18).Value = "간호사"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 19).Value = "시간"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 20).Value = "C"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 21).Value = "간호사"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 22).Value = "시간"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 23).Value = "C"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 24).Value = "간호사"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 25).Value = "시간"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 26).Value = "jyauto"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 27).Value = "user"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 28).Value = "mdauto"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 29).Value = "oHaesu"
        Me.spr_HMedication_당일내역.ColumnHeader.Cells.Get(0, 30).Value = "oyongbup"
        Me.spr_HMedication_당일내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_당일내역.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_HMedication_당일내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_당일내역.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.spr_HMedication_당일내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(0).Label = "코드"
        Me.spr_HMedication_당일내역.Columns.Get(0).Tag = "코드"
        Me.spr_HMedication_당일내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(0).Width = 66.0!
        Me.spr_HMedication_당일내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(1).Label = "처방명칭"
        Me.spr_HMedication_당일내역.Columns.Get(1).Tag = "처방명칭"
        Me.spr_HMedication_당일내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(1).Width = 142.0!
        Me.spr_HMedication_당일내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(2).Label = "항"
        Me.spr_HMedication_당일내역.Columns.Get(2).Tag = "항"
        Me.spr_HMedication_당일내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(2).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(3).Label = "목"
        Me.spr_HMedication_당일내역.Columns.Get(3).Tag = "목"
        Me.spr_HMedication_당일내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(3).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(4).Label = "용법"
        Me.spr_HMedication_당일내역.Columns.Get(4).Tag = "용법"
        Me.spr_HMedication_당일내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(4).Width = 67.0!
        Me.spr_HMedication_당일내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_HMedication_당일내역.Columns.Get(5).Label = "횟수"
        Me.spr_HMedication_당일내역.Columns.Get(5).Tag = "횟수"
        Me.spr_HMedication_당일내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(5).Width = 36.0!
        Me.spr_HMedication_당일내역.Columns.Get(6).Label = "참고"
        Me.spr_HMedication_당일내역.Columns.Get(6).Tag = "참고"
        Me.spr_HMedication_당일내역.Columns.Get(6).Width = 154.0!
        Me.spr_HMedication_당일내역.Columns.Get(7).CellType = TextCellType1
        Me.spr_HMedication_당일내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_HMedication_당일내역.Columns.Get(7).Label = "일투"
        Me.spr_HMedication_당일내역.Columns.Get(7).Tag = "일투"
        Me.spr_HMedication_당일내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(7).Width = 53.0!
        Me.spr_HMedication_당일내역.Columns.Get(8).Border = ComplexBorder1
        Me.spr_HMedication_당일내역.Columns.Get(8).CellType = CheckBoxCellType1
        Me.spr_HMedication_당일내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(8).Label = "C"
        Me.spr_HMedication_당일내역.Columns.Get(8).Tag = "c1"
        Me.spr_HMedication_당일내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(8).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(9).Label = "간호사"
        Me.spr_HMedication_당일내역.Columns.Get(9).Tag = "간호사1"
        Me.spr_HMedication_당일내역.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(9).Width = 86.0!
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.Custom
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2018, 10, 30, 15, 57, 53, 0)
        DateTimeCellType1.UserDefinedFormat = "HH:mm"
        Me.spr_HMedication_당일내역.Columns.Get(10).CellType = DateTimeCellType1
        Me.spr_HMedication_당일내역.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(10).Label = "시간"
        Me.spr_HMedication_당일내역.Columns.Get(10).Tag = "시간1"
        Me.spr_HMedication_당일내역.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(11).CellType = CheckBoxCellType2
        Me.spr_HMedication_당일내역.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(11).Label = "C"
        Me.spr_HMedication_당일내역.Columns.Get(11).Tag = "c2"
        Me.spr_HMedication_당일내역.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(11).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(12).Label = "간호사"
        Me.spr_HMedication_당일내역.Columns.Get(12).Tag = "간호사2"
        Me.spr_HMedication_당일내역.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(12).Width = 86.0!
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.Custom
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2018, 10, 30, 15, 57, 53, 0)
        DateTimeCellType2.UserDefinedFormat = "HH:mm"
        Me.spr_HMedication_당일내역.Columns.Get(13).CellType = DateTimeCellType2
        Me.spr_HMedication_당일내역.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(13).Label = "시간"
        Me.spr_HMedication_당일내역.Columns.Get(13).Tag = "시간2"
        Me.spr_HMedication_당일내역.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(14).CellType = CheckBoxCellType3
        Me.spr_HMedication_당일내역.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(14).Label = "C"
        Me.spr_HMedication_당일내역.Columns.Get(14).Tag = "c3"
        Me.spr_HMedication_당일내역.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(14).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(15).Label = "간호사"
        Me.spr_HMedication_당일내역.Columns.Get(15).Tag = "간호사3"
        Me.spr_HMedication_당일내역.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(15).Width = 86.0!
        DateTimeCellType3.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.Custom
        DateTimeCellType3.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType3.TimeDefault = New Date(2018, 10, 30, 15, 57, 53, 0)
        DateTimeCellType3.UserDefinedFormat = "HH:mm"
        Me.spr_HMedication_당일내역.Columns.Get(16).CellType = DateTimeCellType3
        Me.spr_HMedication_당일내역.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(16).Label = "시간"
        Me.spr_HMedication_당일내역.Columns.Get(16).Tag = "시간3"
        Me.spr_HMedication_당일내역.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(17).CellType = CheckBoxCellType4
        Me.spr_HMedication_당일내역.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(17).Label = "C"
        Me.spr_HMedication_당일내역.Columns.Get(17).Tag = "c4"
        Me.spr_HMedication_당일내역.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(17).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(18).Label = "간호사"
        Me.spr_HMedication_당일내역.Columns.Get(18).Tag = "간호사4"
        Me.spr_HMedication_당일내역.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(18).Width = 86.0!
        DateTimeCellType4.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.Custom
        DateTimeCellType4.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType4.TimeDefault = New Date(2018, 10, 30, 15, 57, 53, 0)
        DateTimeCellType4.UserDefinedFormat = "HH:mm"
        Me.spr_HMedication_당일내역.Columns.Get(19).CellType = DateTimeCellType4
        Me.spr_HMedication_당일내역.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(19).Label = "시간"
        Me.spr_HMedication_당일내역.Columns.Get(19).Tag = "시간4"
        Me.spr_HMedication_당일내역.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(20).CellType = CheckBoxCellType5
        Me.spr_HMedication_당일내역.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(20).Label = "C"
        Me.spr_HMedication_당일내역.Columns.Get(20).Tag = "c5"
        Me.spr_HMedication_당일내역.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(20).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(21).Label = "간호사"
        Me.spr_HMedication_당일내역.Columns.Get(21).Tag = "간호사5"
        Me.spr_HMedication_당일내역.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(21).Width = 86.0!
        DateTimeCellType5.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.Custom
        DateTimeCellType5.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType5.TimeDefault = New Date(2018, 10, 30, 15, 57, 53, 0)
        DateTimeCellType5.UserDefinedFormat = "HH:mm"
        Me.spr_HMedication_당일내역.Columns.Get(22).CellType = DateTimeCellType5
        Me.spr_HMedication_당일내역.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(22).Label = "시간"
        Me.spr_HMedication_당일내역.Columns.Get(22).Tag = "시간5"
        Me.spr_HMedication_당일내역.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(23).CellType = CheckBoxCellType6
        Me.spr_HMedication_당일내역.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(23).Label = "C"
        Me.spr_HMedication_당일내역.Columns.Get(23).Tag = "c6"
        Me.spr_HMedication_당일내역.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(23).Width = 19.0!
        Me.spr_HMedication_당일내역.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(24).Label = "간호사"
        Me.spr_HMedication_당일내역.Columns.Get(24).Tag = "간호사6"
        Me.spr_HMedication_당일내역.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(24).Width = 86.0!
        DateTimeCellType6.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.Custom
        DateTimeCellType6.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType6.TimeDefault = New Date(2018, 10, 30, 15, 57, 53, 0)
        DateTimeCellType6.UserDefinedFormat = "HH:mm"
        Me.spr_HMedication_당일내역.Columns.Get(25).CellType = DateTimeCellType6
        Me.spr_HMedication_당일내역.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(25).Label = "시간"
        Me.spr_HMedication_당일내역.Columns.Get(25).Tag = "시간6"
        Me.spr_HMedication_당일내역.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(26).Label = "jyauto"
        Me.spr_HMedication_당일내역.Columns.Get(26).Tag = "juauto"
        Me.spr_HMedication_당일내역.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(27).Label = "user"
        Me.spr_HMedication_당일내역.Columns.Get(27).Tag = "user"
        Me.spr_HMedication_당일내역.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(28).Label = "mdauto"
        Me.spr_HMedication_당일내역.Columns.Get(28).Tag = "mdauto"
        Me.spr_HMedication_당일내역.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(29).Label = "oHaesu"
        Me.spr_HMedication_당일내역.Columns.Get(29).Tag = "oHaesu"
        Me.spr_HMedication_당일내역.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HMedication_당일내역.Columns.Get(30).Label = "oyongbup"
        Me.spr_HMedication_당일내역.Columns.Get(30).Tag = "oyongbup"
        Me.spr_HMedication_당일내역.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.Columns.Get(30).Width = 79.0!
        Me.spr_HMedication_당일내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_당일내역.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_HMedication_당일내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_당일내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.spr_HMedication_당일내역.RowHeader.Columns.Default.Resizable = False
        Me.spr_HMedication_당일내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_당일내역.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HMedication_당일내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_당일내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_당일내역.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_당일내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HMedication_당일내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_당일내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr_HMedication_과거내역
        '
        Me.spr_HMedication_과거내역.Reset()
        Me.spr_HMedication_과거내역.SheetName = "과거내역"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_HMedication_과거내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HMedication_과거내역.ColumnCount = 27
        Me.spr_HMedication_과거내역.RowCount = 0
        Me.spr_HMedication_과거내역.ActiveColumnIndex = -1
        Me.spr_HMedication_과거내역.ActiveRowIndex = -1
        Me.spr_HMedication_과거내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_과거내역.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_HMedication_과거내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_과거내역.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_과거내역.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HMedication_과거내역.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 0).Value = "날짜"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 3).Value = "참고사항"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 4).Value = "용법"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 5).Value = "일투"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 6).Value = "C"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 7).Value = "간호사"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 8).Value = "시간"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 9).Value = "C"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 10).Value = "간호사"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 11).Value = "시간"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 12).Value = "C"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 13).Value = "간호사"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 14).Value = "시간"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 15).Value = "C"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 16).Value = "간호사"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 17).Value = "시간"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 18).Value = "C"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 19).Value = "간호사"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 20).Value = "시간"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 21).Value = "C"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 22).Value = "간호사"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 23).Value = "시간"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 24).Value = "항"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 25).Value = "목"
        Me.spr_HMedication_과거내역.ColumnHeader.Cells.Get(0, 26).Value = "횟수"
        Me.spr_HMedication_과거내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_과거내역.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_HMedication_과거내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_과거내역.Columns.Get(0).Label = "날짜"
        Me.spr_HMedication_과거내역.Columns.Get(0).Width = 95.0!
        Me.spr_HMedication_과거내역.Columns.Get(2).Label = "명칭"
        Me.spr_HMedication_과거내역.Columns.Get(2).Width = 146.0!
        Me.spr_HMedication_과거내역.Columns.Get(3).Label = "참고사항"
        Me.spr_HMedication_과거내역.Columns.Get(3).Width = 169.0!
        Me.spr_HMedication_과거내역.Columns.Get(4).Label = "용법"
        Me.spr_HMedication_과거내역.Columns.Get(4).Width = 31.0!
        Me.spr_HMedication_과거내역.Columns.Get(5).Label = "일투"
        Me.spr_HMedication_과거내역.Columns.Get(5).Width = 31.0!
        Me.spr_HMedication_과거내역.Columns.Get(6).CellType = CheckBoxCellType7
        Me.spr_HMedication_과거내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.Columns.Get(6).Label = "C"
        Me.spr_HMedication_과거내역.Columns.Get(6).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(7).Label = "간호사"
        Me.spr_HMedication_과거내역.Columns.Get(7).Width = 77.0!
        Me.spr_HMedication_과거내역.Columns.Get(8).Label = "시간"
        Me.spr_HMedication_과거내역.Columns.Get(8).Width = 43.0!
        Me.spr_HMedication_과거내역.Columns.Get(9).CellType = CheckBoxCellType8
        Me.spr_HMedication_과거내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.Columns.Get(9).Label = "C"
        Me.spr_HMedication_과거내역.Columns.Get(9).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(10).Label = "간호사"
        Me.spr_HMedication_과거내역.Columns.Get(10).Width = 77.0!
        Me.spr_HMedication_과거내역.Columns.Get(11).Label = "시간"
        Me.spr_HMedication_과거내역.Columns.Get(11).Width = 43.0!
        Me.spr_HMedication_과거내역.Columns.Get(12).CellType = CheckBoxCellType9
        Me.spr_HMedication_과거내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.Columns.Get(12).Label = "C"
        Me.spr_HMedication_과거내역.Columns.Get(12).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(13).Label = "간호사"
        Me.spr_HMedication_과거내역.Columns.Get(13).Width = 77.0!
        Me.spr_HMedication_과거내역.Columns.Get(14).Label = "시간"
        Me.spr_HMedication_과거내역.Columns.Get(14).Width = 43.0!
        Me.spr_HMedication_과거내역.Columns.Get(15).CellType = CheckBoxCellType10
        Me.spr_HMedication_과거내역.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.Columns.Get(15).Label = "C"
        Me.spr_HMedication_과거내역.Columns.Get(15).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(16).Label = "간호사"
        Me.spr_HMedication_과거내역.Columns.Get(16).Width = 77.0!
        Me.spr_HMedication_과거내역.Columns.Get(17).Label = "시간"
        Me.spr_HMedication_과거내역.Columns.Get(17).Width = 43.0!
        Me.spr_HMedication_과거내역.Columns.Get(18).CellType = CheckBoxCellType11
        Me.spr_HMedication_과거내역.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.Columns.Get(18).Label = "C"
        Me.spr_HMedication_과거내역.Columns.Get(18).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(19).Label = "간호사"
        Me.spr_HMedication_과거내역.Columns.Get(19).Width = 77.0!
        Me.spr_HMedication_과거내역.Columns.Get(20).Label = "시간"
        Me.spr_HMedication_과거내역.Columns.Get(20).Width = 43.0!
        Me.spr_HMedication_과거내역.Columns.Get(21).CellType = CheckBoxCellType12
        Me.spr_HMedication_과거내역.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.Columns.Get(21).Label = "C"
        Me.spr_HMedication_과거내역.Columns.Get(21).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(22).Label = "간호사"
        Me.spr_HMedication_과거내역.Columns.Get(22).Width = 77.0!
        Me.spr_HMedication_과거내역.Columns.Get(23).Label = "시간"
        Me.spr_HMedication_과거내역.Columns.Get(23).Width = 43.0!
        Me.spr_HMedication_과거내역.Columns.Get(24).Label = "항"
        Me.spr_HMedication_과거내역.Columns.Get(24).Width = 19.0!
        Me.spr_HMedication_과거내역.Columns.Get(25).Label = "목"
        Me.spr_HMedication_과거내역.Columns.Get(25).Width = 19.0!
        Me.spr_HMedication_과거내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_과거내역.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_HMedication_과거내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HMedication_과거내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.spr_HMedication_과거내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_HMedication_과거내역.RowHeader.Columns.Default.Resizable = False
        Me.spr_HMedication_과거내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_과거내역.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_HMedication_과거내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_과거내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HMedication_과거내역.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_HMedication_과거내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_HMedication_과거내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HMedication_과거내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmHMedication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 532)
        Me.Controls.Add(Me.spr_HMedication)
        Me.Controls.Add(Me.stab_SubMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHMedication"
        Me.Text = "한방투약기록"
        CType(Me.stab_SubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HMedication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HMedication_당일내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HMedication_과거내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents stab_SubMenu As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents spr_HMedication As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_HMedication_당일내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_HMedication_과거내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents com_mNurse As DevComponents.DotNetBar.ComboBoxItem
End Class
