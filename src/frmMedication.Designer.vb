<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMedication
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
        Dim FlatFocusIndicatorRenderer9 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer9 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer10 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType7 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMedication))
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType8 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType9 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType10 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType11 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType12 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType13 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType14 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType15 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType16 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType17 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType18 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Me.tabMain = New DevComponents.DotNetBar.TabStrip()
        Me.tabiDay = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.sprActing = New FarPoint.Win.Spread.FpSpread()
        Me.sprActing_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprActing_Sheet2 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprActing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprActing_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprActing_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.AutoSelectAttachedControl = True
        Me.tabMain.CanReorderTabs = True
        Me.tabMain.CloseButtonVisible = False
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTab = Me.tabiDay
        Me.tabMain.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabMain.Size = New System.Drawing.Size(1114, 23)
        Me.tabMain.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Dock
        Me.tabMain.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Top
        Me.tabMain.TabIndex = 96
        Me.tabMain.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabMain.Tabs.Add(Me.tabiDay)
        Me.tabMain.Tabs.Add(Me.TabItem2)
        Me.tabMain.Text = "TabStrip1"
        '
        'tabiDay
        '
        Me.tabiDay.Name = "tabiDay"
        Me.tabiDay.Text = "당일내역"
        '
        'TabItem2
        '
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "과거력"
        '
        'sprActing
        '
        Me.sprActing.AccessibleDescription = "sprActing, 과거내역, Row 0, Column 0, "
        Me.sprActing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprActing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprActing.EditModeReplace = True
        Me.sprActing.FocusRenderer = FlatFocusIndicatorRenderer9
        Me.sprActing.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprActing.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprActing.HorizontalScrollBar.Renderer = FlatScrollBarRenderer9
        Me.sprActing.HorizontalScrollBar.TabIndex = 272
        Me.sprActing.Location = New System.Drawing.Point(0, 23)
        Me.sprActing.Name = "sprActing"
        Me.sprActing.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprActing_Sheet1, Me.sprActing_Sheet2})
        Me.sprActing.Size = New System.Drawing.Size(1114, 461)
        Me.sprActing.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprActing.TabIndex = 97
        Me.sprActing.TabStripInsertTab = False
        Me.sprActing.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprActing.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprActing.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprActing.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprActing.VerticalScrollBar.Renderer = FlatScrollBarRenderer10
        Me.sprActing.VerticalScrollBar.TabIndex = 273
        Me.sprActing.ActiveSheetIndex = 1
        '
        'sprActing_Sheet1
        '
        Me.sprActing_Sheet1.Reset()
        Me.sprActing_Sheet1.SheetName = "당일내역"
        Me.sprActing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprActing_Sheet1.ColumnCount = 28
        Me.sprActing_Sheet1.RowCount = 1
        Me.sprActing_Sheet1.ActiveColumnIndex = 5
        Me.sprActing_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprActing_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprActing_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일투"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "D"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "용법"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "참고사항"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "T1"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Nurse1"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Time"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "T2"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Nurse2"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Time"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "T3"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Nurse3"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Time"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "T4"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Nurse4"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Time"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "T5"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Nurse5"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Time"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "T6"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "Nurse6"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "Time"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "오더일자"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "mdAuto"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "mdUser"
        Me.sprActing_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "mdDup"
        Me.sprActing_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprActing_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprActing_Sheet1.Columns.Get(0).Locked = True
        Me.sprActing_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprActing_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprActing_Sheet1.Columns.Get(1).Locked = True
        Me.sprActing_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprActing_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(1).Width = 170.0!
        Me.sprActing_Sheet1.Columns.Get(2).CellType = TextCellType29
        Me.sprActing_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprActing_Sheet1.Columns.Get(2).Label = "일투"
        Me.sprActing_Sheet1.Columns.Get(2).Locked = True
        Me.sprActing_Sheet1.Columns.Get(2).Tag = "일투"
        Me.sprActing_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(2).Width = 50.0!
        Me.sprActing_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprActing_Sheet1.Columns.Get(3).Locked = True
        Me.sprActing_Sheet1.Columns.Get(3).Tag = "D"
        Me.sprActing_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(3).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(4).Label = "용법"
        Me.sprActing_Sheet1.Columns.Get(4).Locked = True
        Me.sprActing_Sheet1.Columns.Get(4).Tag = "용법"
        Me.sprActing_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprActing_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(5).Label = "참고사항"
        Me.sprActing_Sheet1.Columns.Get(5).Locked = True
        Me.sprActing_Sheet1.Columns.Get(5).Tag = "참고사항"
        Me.sprActing_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(5).Width = 140.0!
        Me.sprActing_Sheet1.Columns.Get(6).Label = "T1"
        Me.sprActing_Sheet1.Columns.Get(6).Locked = True
        Me.sprActing_Sheet1.Columns.Get(6).Tag = "T1"
        Me.sprActing_Sheet1.Columns.Get(6).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(7).CellType = TextCellType30
        Me.sprActing_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(7).Label = "Nurse1"
        Me.sprActing_Sheet1.Columns.Get(7).Locked = True
        Me.sprActing_Sheet1.Columns.Get(7).Tag = "Nurse1"
        Me.sprActing_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(7).Width = 53.0!
        DateTimeCellType7.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType7.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType7.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType7.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType7.NullDisplay = "  :  "
        DateTimeCellType7.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType7.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet1.Columns.Get(8).CellType = DateTimeCellType7
        Me.sprActing_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(8).Label = "Time"
        Me.sprActing_Sheet1.Columns.Get(8).Locked = True
        Me.sprActing_Sheet1.Columns.Get(8).Tag = "Time1"
        Me.sprActing_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(8).Width = 39.0!
        Me.sprActing_Sheet1.Columns.Get(9).Label = "T2"
        Me.sprActing_Sheet1.Columns.Get(9).Locked = True
        Me.sprActing_Sheet1.Columns.Get(9).Tag = "T2"
        Me.sprActing_Sheet1.Columns.Get(9).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(10).CellType = TextCellType31
        Me.sprActing_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(10).Label = "Nurse2"
        Me.sprActing_Sheet1.Columns.Get(10).Locked = True
        Me.sprActing_Sheet1.Columns.Get(10).Tag = "Nurse2"
        Me.sprActing_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(10).Width = 53.0!
        DateTimeCellType8.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType8.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType8.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType8.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType8.NullDisplay = "  :  "
        DateTimeCellType8.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType8.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet1.Columns.Get(11).CellType = DateTimeCellType8
        Me.sprActing_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(11).Label = "Time"
        Me.sprActing_Sheet1.Columns.Get(11).Locked = True
        Me.sprActing_Sheet1.Columns.Get(11).Tag = "Time2"
        Me.sprActing_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(11).Width = 39.0!
        Me.sprActing_Sheet1.Columns.Get(12).Label = "T3"
        Me.sprActing_Sheet1.Columns.Get(12).Locked = True
        Me.sprActing_Sheet1.Columns.Get(12).Tag = "T3"
        Me.sprActing_Sheet1.Columns.Get(12).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(13).CellType = TextCellType32
        Me.sprActing_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(13).Label = "Nurse3"
        Me.sprActing_Sheet1.Columns.Get(13).Locked = True
        Me.sprActing_Sheet1.Columns.Get(13).Tag = "Nurse3"
        Me.sprActing_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(13).Width = 53.0!
        DateTimeCellType9.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType9.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType9.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType9.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType9.NullDisplay = "  :  "
        DateTimeCellType9.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType9.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet1.Columns.Get(14).CellType = DateTimeCellType9
        Me.sprActing_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(14).Label = "Time"
        Me.sprActing_Sheet1.Columns.Get(14).Locked = True
        Me.sprActing_Sheet1.Columns.Get(14).Tag = "Time3"
        Me.sprActing_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(14).Width = 39.0!
        Me.sprActing_Sheet1.Columns.Get(15).Label = "T4"
        Me.sprActing_Sheet1.Columns.Get(15).Locked = True
        Me.sprActing_Sheet1.Columns.Get(15).Tag = "T4"
        Me.sprActing_Sheet1.Columns.Get(15).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(16).CellType = TextCellType33
        Me.sprActing_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(16).Label = "Nurse4"
        Me.sprActing_Sheet1.Columns.Get(16).Locked = True
        Me.sprActing_Sheet1.Columns.Get(16).Tag = "Nurse4"
        Me.sprActing_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(16).Width = 53.0!
        DateTimeCellType10.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType10.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType10.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType10.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType10.NullDisplay = "  :  "
        DateTimeCellType10.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType10.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet1.Columns.Get(17).CellType = DateTimeCellType10
        Me.sprActing_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(17).Label = "Time"
        Me.sprActing_Sheet1.Columns.Get(17).Locked = True
        Me.sprActing_Sheet1.Columns.Get(17).Tag = "Time4"
        Me.sprActing_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(17).Width = 39.0!
        Me.sprActing_Sheet1.Columns.Get(18).Label = "T5"
        Me.sprActing_Sheet1.Columns.Get(18).Locked = True
        Me.sprActing_Sheet1.Columns.Get(18).Tag = "T5"
        Me.sprActing_Sheet1.Columns.Get(18).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(19).CellType = TextCellType34
        Me.sprActing_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(19).Label = "Nurse5"
        Me.sprActing_Sheet1.Columns.Get(19).Locked = True
        Me.sprActing_Sheet1.Columns.Get(19).Tag = "Nurse5"
        Me.sprActing_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(19).Width = 53.0!
        DateTimeCellType11.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType11.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType11.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType11.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType11.NullDisplay = "  :  "
        DateTimeCellType11.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType11.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet1.Columns.Get(20).CellType = DateTimeCellType11
        Me.sprActing_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(20).Label = "Time"
        Me.sprActing_Sheet1.Columns.Get(20).Locked = True
        Me.sprActing_Sheet1.Columns.Get(20).Tag = "Time5"
        Me.sprActing_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(20).Width = 39.0!
        Me.sprActing_Sheet1.Columns.Get(21).Label = "T6"
        Me.sprActing_Sheet1.Columns.Get(21).Locked = True
        Me.sprActing_Sheet1.Columns.Get(21).Tag = "T6"
        Me.sprActing_Sheet1.Columns.Get(21).Width = 20.0!
        Me.sprActing_Sheet1.Columns.Get(22).CellType = TextCellType35
        Me.sprActing_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet1.Columns.Get(22).Label = "Nurse6"
        Me.sprActing_Sheet1.Columns.Get(22).Locked = True
        Me.sprActing_Sheet1.Columns.Get(22).Tag = "Nurse6"
        Me.sprActing_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(22).Width = 53.0!
        DateTimeCellType12.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType12.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType12.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType12.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType12.NullDisplay = "  :  "
        DateTimeCellType12.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType12.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet1.Columns.Get(23).CellType = DateTimeCellType12
        Me.sprActing_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(23).Label = "Time"
        Me.sprActing_Sheet1.Columns.Get(23).Locked = True
        Me.sprActing_Sheet1.Columns.Get(23).Tag = "Time6"
        Me.sprActing_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(23).Width = 39.0!
        Me.sprActing_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(24).Label = "오더일자"
        Me.sprActing_Sheet1.Columns.Get(24).Tag = "오더일자"
        Me.sprActing_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.Columns.Get(24).Width = 70.0!
        Me.sprActing_Sheet1.Columns.Get(25).CellType = TextCellType36
        Me.sprActing_Sheet1.Columns.Get(25).Label = "mdAuto"
        Me.sprActing_Sheet1.Columns.Get(25).Tag = "mdAuto"
        Me.sprActing_Sheet1.Columns.Get(25).Width = 1.0!
        Me.sprActing_Sheet1.Columns.Get(26).CellType = TextCellType37
        Me.sprActing_Sheet1.Columns.Get(26).Label = "mdUser"
        Me.sprActing_Sheet1.Columns.Get(26).Tag = "mdUser"
        Me.sprActing_Sheet1.Columns.Get(26).Width = 1.0!
        Me.sprActing_Sheet1.Columns.Get(27).CellType = TextCellType38
        Me.sprActing_Sheet1.Columns.Get(27).Label = "mdDup"
        Me.sprActing_Sheet1.Columns.Get(27).Tag = "mdDup"
        Me.sprActing_Sheet1.Columns.Get(27).Width = 1.0!
        Me.sprActing_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprActing_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprActing_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprActing_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprActing_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprActing_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprActing_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprActing_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprActing_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprActing_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprActing_Sheet2
        '
        Me.sprActing_Sheet2.Reset()
        Me.sprActing_Sheet2.SheetName = "과거내역"
        Me.sprActing_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprActing_Sheet2.ColumnCount = 25
        Me.sprActing_Sheet2.RowCount = 1
        Me.sprActing_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprActing_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprActing_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "날짜"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 3).Value = "일투"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 4).Value = "D"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 5).Value = "용법"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 6).Value = "참고사항"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 7).Value = "T1"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 8).Value = "Nurse1"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 9).Value = "Time"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 10).Value = "T2"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 11).Value = "Nurse2"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 12).Value = "Time"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 13).Value = "T3"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 14).Value = "Nurse3"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 15).Value = "Time"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 16).Value = "T4"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 17).Value = "Nurse4"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 18).Value = "Time"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 19).Value = "T5"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 20).Value = "Nurse5"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 21).Value = "Time"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 22).Value = "T6"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 23).Value = "Nurse6"
        Me.sprActing_Sheet2.ColumnHeader.Cells.Get(0, 24).Value = "Time"
        Me.sprActing_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprActing_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(0).Label = "날짜"
        Me.sprActing_Sheet2.Columns.Get(0).Locked = True
        Me.sprActing_Sheet2.Columns.Get(0).Tag = "날짜"
        Me.sprActing_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(0).Width = 70.0!
        Me.sprActing_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(1).Label = "코드"
        Me.sprActing_Sheet2.Columns.Get(1).Locked = True
        Me.sprActing_Sheet2.Columns.Get(1).Tag = "코드"
        Me.sprActing_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(2).Label = "명칭"
        Me.sprActing_Sheet2.Columns.Get(2).Locked = True
        Me.sprActing_Sheet2.Columns.Get(2).Tag = "명칭"
        Me.sprActing_Sheet2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(2).Width = 165.0!
        Me.sprActing_Sheet2.Columns.Get(3).CellType = TextCellType39
        Me.sprActing_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprActing_Sheet2.Columns.Get(3).Label = "일투"
        Me.sprActing_Sheet2.Columns.Get(3).Locked = True
        Me.sprActing_Sheet2.Columns.Get(3).Tag = "일투"
        Me.sprActing_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(3).Width = 50.0!
        Me.sprActing_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprActing_Sheet2.Columns.Get(4).Label = "D"
        Me.sprActing_Sheet2.Columns.Get(4).Locked = True
        Me.sprActing_Sheet2.Columns.Get(4).Tag = "D"
        Me.sprActing_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(4).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(5).Label = "용법"
        Me.sprActing_Sheet2.Columns.Get(5).Locked = True
        Me.sprActing_Sheet2.Columns.Get(5).Tag = "용법"
        Me.sprActing_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(5).Width = 70.0!
        Me.sprActing_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(6).Label = "참고사항"
        Me.sprActing_Sheet2.Columns.Get(6).Locked = True
        Me.sprActing_Sheet2.Columns.Get(6).Tag = "참고사항"
        Me.sprActing_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(6).Width = 90.0!
        Me.sprActing_Sheet2.Columns.Get(7).Label = "T1"
        Me.sprActing_Sheet2.Columns.Get(7).Locked = True
        Me.sprActing_Sheet2.Columns.Get(7).Tag = "T1"
        Me.sprActing_Sheet2.Columns.Get(7).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(8).CellType = TextCellType40
        Me.sprActing_Sheet2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(8).Label = "Nurse1"
        Me.sprActing_Sheet2.Columns.Get(8).Locked = True
        Me.sprActing_Sheet2.Columns.Get(8).Tag = "Nurse1"
        Me.sprActing_Sheet2.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(8).Width = 53.0!
        DateTimeCellType13.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType13.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType13.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType13.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType13.NullDisplay = "  :  "
        DateTimeCellType13.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType13.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet2.Columns.Get(9).CellType = DateTimeCellType13
        Me.sprActing_Sheet2.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(9).Label = "Time"
        Me.sprActing_Sheet2.Columns.Get(9).Locked = True
        Me.sprActing_Sheet2.Columns.Get(9).Tag = "Time1"
        Me.sprActing_Sheet2.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(9).Width = 39.0!
        Me.sprActing_Sheet2.Columns.Get(10).Label = "T2"
        Me.sprActing_Sheet2.Columns.Get(10).Locked = True
        Me.sprActing_Sheet2.Columns.Get(10).Tag = "T2"
        Me.sprActing_Sheet2.Columns.Get(10).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(11).CellType = TextCellType41
        Me.sprActing_Sheet2.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(11).Label = "Nurse2"
        Me.sprActing_Sheet2.Columns.Get(11).Locked = True
        Me.sprActing_Sheet2.Columns.Get(11).Tag = "Nurse2"
        Me.sprActing_Sheet2.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(11).Width = 53.0!
        DateTimeCellType14.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType14.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType14.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType14.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType14.NullDisplay = "  :  "
        DateTimeCellType14.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType14.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet2.Columns.Get(12).CellType = DateTimeCellType14
        Me.sprActing_Sheet2.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(12).Label = "Time"
        Me.sprActing_Sheet2.Columns.Get(12).Locked = True
        Me.sprActing_Sheet2.Columns.Get(12).Tag = "Time2"
        Me.sprActing_Sheet2.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(12).Width = 39.0!
        Me.sprActing_Sheet2.Columns.Get(13).Label = "T3"
        Me.sprActing_Sheet2.Columns.Get(13).Locked = True
        Me.sprActing_Sheet2.Columns.Get(13).Tag = "T3"
        Me.sprActing_Sheet2.Columns.Get(13).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(14).CellType = TextCellType42
        Me.sprActing_Sheet2.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(14).Label = "Nurse3"
        Me.sprActing_Sheet2.Columns.Get(14).Locked = True
        Me.sprActing_Sheet2.Columns.Get(14).Tag = "Nurse3"
        Me.sprActing_Sheet2.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(14).Width = 53.0!
        DateTimeCellType15.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType15.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType15.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType15.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType15.NullDisplay = "  :  "
        DateTimeCellType15.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType15.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet2.Columns.Get(15).CellType = DateTimeCellType15
        Me.sprActing_Sheet2.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(15).Label = "Time"
        Me.sprActing_Sheet2.Columns.Get(15).Locked = True
        Me.sprActing_Sheet2.Columns.Get(15).Tag = "Time3"
        Me.sprActing_Sheet2.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(15).Width = 39.0!
        Me.sprActing_Sheet2.Columns.Get(16).Label = "T4"
        Me.sprActing_Sheet2.Columns.Get(16).Locked = True
        Me.sprActing_Sheet2.Columns.Get(16).Tag = "T4"
        Me.sprActing_Sheet2.Columns.Get(16).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(17).CellType = TextCellType43
        Me.sprActing_Sheet2.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(17).Label = "Nurse4"
        Me.sprActing_Sheet2.Columns.Get(17).Locked = True
        Me.sprActing_Sheet2.Columns.Get(17).Tag = "Nurse4"
        Me.sprActing_Sheet2.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(17).Width = 53.0!
        DateTimeCellType16.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType16.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType16.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType16.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType16.NullDisplay = "  :  "
        DateTimeCellType16.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType16.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet2.Columns.Get(18).CellType = DateTimeCellType16
        Me.sprActing_Sheet2.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(18).Label = "Time"
        Me.sprActing_Sheet2.Columns.Get(18).Locked = True
        Me.sprActing_Sheet2.Columns.Get(18).Tag = "Time4"
        Me.sprActing_Sheet2.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(18).Width = 39.0!
        Me.sprActing_Sheet2.Columns.Get(19).Label = "T5"
        Me.sprActing_Sheet2.Columns.Get(19).Locked = True
        Me.sprActing_Sheet2.Columns.Get(19).Tag = "T5"
        Me.sprActing_Sheet2.Columns.Get(19).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(20).CellType = TextCellType44
        Me.sprActing_Sheet2.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(20).Label = "Nurse5"
        Me.sprActing_Sheet2.Columns.Get(20).Locked = True
        Me.sprActing_Sheet2.Columns.Get(20).Tag = "Nurse5"
        Me.sprActing_Sheet2.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(20).Width = 53.0!
        DateTimeCellType17.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType17.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType17.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType17.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType17.NullDisplay = "  :  "
        DateTimeCellType17.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType17.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet2.Columns.Get(21).CellType = DateTimeCellType17
        Me.sprActing_Sheet2.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(21).Label = "Time"
        Me.sprActing_Sheet2.Columns.Get(21).Locked = True
        Me.sprActing_Sheet2.Columns.Get(21).Tag = "Time5"
        Me.sprActing_Sheet2.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(21).Width = 39.0!
        Me.sprActing_Sheet2.Columns.Get(22).Label = "T6"
        Me.sprActing_Sheet2.Columns.Get(22).Locked = True
        Me.sprActing_Sheet2.Columns.Get(22).Tag = "T6"
        Me.sprActing_Sheet2.Columns.Get(22).Width = 20.0!
        Me.sprActing_Sheet2.Columns.Get(23).CellType = TextCellType45
        Me.sprActing_Sheet2.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprActing_Sheet2.Columns.Get(23).Label = "Nurse6"
        Me.sprActing_Sheet2.Columns.Get(23).Locked = True
        Me.sprActing_Sheet2.Columns.Get(23).Tag = "Nurse6"
        Me.sprActing_Sheet2.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(23).Width = 53.0!
        DateTimeCellType18.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType18.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType18.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType18.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType18.NullDisplay = "  :  "
        DateTimeCellType18.TimeDefault = New Date(2019, 9, 6, 11, 5, 42, 0)
        DateTimeCellType18.UserDefinedFormat = "HH:mm"
        Me.sprActing_Sheet2.Columns.Get(24).CellType = DateTimeCellType18
        Me.sprActing_Sheet2.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(24).Label = "Time"
        Me.sprActing_Sheet2.Columns.Get(24).Locked = True
        Me.sprActing_Sheet2.Columns.Get(24).Tag = "Time6"
        Me.sprActing_Sheet2.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprActing_Sheet2.Columns.Get(24).Width = 39.0!
        Me.sprActing_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprActing_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprActing_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprActing_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprActing_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprActing_Sheet2.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprActing_Sheet2.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprActing_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprActing_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmMedication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1114, 484)
        Me.Controls.Add(Me.sprActing)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmMedication"
        Me.Text = "frmMedication"
        CType(Me.sprActing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprActing_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprActing_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As DevComponents.DotNetBar.TabStrip
    Friend WithEvents tabiDay As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents sprActing As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprActing_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprActing_Sheet2 As FarPoint.Win.Spread.SheetView
End Class
