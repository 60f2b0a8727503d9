' View of JdIbForm (the patient list): the tab strip whose tabs Tab_Display names and tags, the list
' grid with one sheet for each list the code selects by name (LIST, CONSULT, 진료입원, 진료외래, 처방입원,
' 처방외래, 지원, 검안실, 건강검진, 입원대기, 퇴원예정환자, 퇴원완료환자, DC리스트), the header search box, and
' the right-click menus that sprList's CellClick shows. Every sheet carries every column the code looks up
' by name; a column's Tag holds its name, header row 0 its caption and header row 1 the search text.
' Timer1 and TimerStay are made by the constructor.
Partial Class JdIbForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Tab_Main = New DevComponents.DotNetBar.TabStrip()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.cmbSearch = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Tab_Item0 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Tab_Item8 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tab_item9 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ctms_BDList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Transfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.Consultation = New System.Windows.Forms.ToolStripMenuItem()
        Me.외출외박등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.오더일자등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.특정기간등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.환자별Pickup = New System.Windows.Forms.ToolStripMenuItem()
        Me.환자별Acting = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.환자별물리치료스케줄 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep처방바코드 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방바코드출력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.마약향정출력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.격리강박등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.일괄간호기록입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.네임밴드출력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.퇴원등록BDList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.엑셀저장 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep바코드_병동 = New System.Windows.Forms.ToolStripSeparator()
        Me.환자바코드출력_병동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.보호자바코드출력_병동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.방문자바코드출력_병동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.열람요청sep_병동 = New System.Windows.Forms.ToolStripSeparator()
        Me.열람요청_병동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss문자전송_병동 = New System.Windows.Forms.ToolStripSeparator()
        Me.문자전송_병동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms_Tewon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.퇴원등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.퇴원등록취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.퇴원예정삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms_TewonComp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.퇴원취소ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms_DCList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DC환자별Pickup = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreatmentContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.병실변경Jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferJinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultationJinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.외출외박등록Jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.특정기간등록Jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.오더일자등록Jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.타과선택jinryoIb = New System.Windows.Forms.ToolStripMenuItem()
        Me.예약등록JInryoIb = New System.Windows.Forms.ToolStripMenuItem()
        Me.코로나19국비지원등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.격리강박등록JinryoIb = New System.Windows.Forms.ToolStripMenuItem()
        Me.퇴원등록Jinryo = New System.Windows.Forms.ToolStripMenuItem()
        Me.퇴원자료정리JinryoIb = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepNameBand = New System.Windows.Forms.ToolStripSeparator()
        Me.네임밴드출력JinryoIb = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep바코드Jinryoib = New System.Windows.Forms.ToolStripSeparator()
        Me.환자바코드출력jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.보호자바코드출력jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.방문자바코드출력jinryoib = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.엑셀저장JinryoIB = New System.Windows.Forms.ToolStripMenuItem()
        Me.열람요청sep_진료입원 = New System.Windows.Forms.ToolStripSeparator()
        Me.열람요청_진료입원 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss문자전송_진료입원 = New System.Windows.Forms.ToolStripSeparator()
        Me.문자전송_진료입원 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms_Consult = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReportConsult = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi열람요청 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceptionContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.접수취소_we = New System.Windows.Forms.ToolStripMenuItem()
        Me.수납취소_we = New System.Windows.Forms.ToolStripMenuItem()
        Me.진료대기로전송_we = New System.Windows.Forms.ToolStripMenuItem()
        Me.완료취소JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.Consultation_we = New System.Windows.Forms.ToolStripMenuItem()
        Me.Report_we = New System.Windows.Forms.ToolStripMenuItem()
        Me.예약등록JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.검진대상자정보JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.환자바코드출력JinWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방전출력JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.안검사항목변경JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss네임밴드출력 = New System.Windows.Forms.ToolStripSeparator()
        Me.네임밴드출력JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.엑셀저장JinryoWe = New System.Windows.Forms.ToolStripMenuItem()
        Me.열람요청sep_진료외래 = New System.Windows.Forms.ToolStripSeparator()
        Me.열람요청_진료외래 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tss문자전송_진료외래 = New System.Windows.Forms.ToolStripSeparator()
        Me.문자전송_진료외래 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms_optometry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctms_optometry_안검사항목변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsSpreadColumnSetting = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.열위치설정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms_Gumjin = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.검진대상자정보JinryoGJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprList_List = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet3 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet4 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet5 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet6 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet7 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet8 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet9 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet10 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet11 = New FarPoint.Win.Spread.SheetView()
        Me.sprList_Sheet12 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab_Main
        '
        Me.Tab_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.Tab_Main.Size = New System.Drawing.Size(800, 26)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item0)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item1)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item2)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item3)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item4)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item5)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item6)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item7)
        Me.Tab_Main.Tabs.Add(Me.Tab_Item8)
        Me.Tab_Main.Tabs.Add(Me.tab_item9)
        Me.Tab_Main.SelectedTab = Me.Tab_Item0
        Me.Tab_Main.Text = "Tab_Main"
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.TabIndex = 0
        '
        'sprList
        '
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_List, Me.sprList_Sheet1, Me.sprList_Sheet2, Me.sprList_Sheet3, Me.sprList_Sheet4, Me.sprList_Sheet5, Me.sprList_Sheet6, Me.sprList_Sheet7, Me.sprList_Sheet8, Me.sprList_Sheet9, Me.sprList_Sheet10, Me.sprList_Sheet11, Me.sprList_Sheet12})
        Me.sprList.Name = "sprList"
        Me.sprList.TabIndex = 1
        '
        'sprList_List
        '
        Me.sprList_List.Reset()
        Me.sprList_List.SheetName = "LIST"
        Me.sprList_List.RowCount = 0
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "CONSULT"
        Me.sprList_Sheet1.RowCount = 0
        '
        'sprList_Sheet2
        '
        Me.sprList_Sheet2.Reset()
        Me.sprList_Sheet2.SheetName = "진료입원"
        Me.sprList_Sheet2.RowCount = 0
        '
        'sprList_Sheet3
        '
        Me.sprList_Sheet3.Reset()
        Me.sprList_Sheet3.SheetName = "진료외래"
        Me.sprList_Sheet3.RowCount = 0
        '
        'sprList_Sheet4
        '
        Me.sprList_Sheet4.Reset()
        Me.sprList_Sheet4.SheetName = "처방입원"
        Me.sprList_Sheet4.RowCount = 0
        '
        'sprList_Sheet5
        '
        Me.sprList_Sheet5.Reset()
        Me.sprList_Sheet5.SheetName = "처방외래"
        Me.sprList_Sheet5.RowCount = 0
        '
        'sprList_Sheet6
        '
        Me.sprList_Sheet6.Reset()
        Me.sprList_Sheet6.SheetName = "지원"
        Me.sprList_Sheet6.RowCount = 0
        '
        'sprList_Sheet7
        '
        Me.sprList_Sheet7.Reset()
        Me.sprList_Sheet7.SheetName = "검안실"
        Me.sprList_Sheet7.RowCount = 0
        '
        'sprList_Sheet8
        '
        Me.sprList_Sheet8.Reset()
        Me.sprList_Sheet8.SheetName = "건강검진"
        Me.sprList_Sheet8.RowCount = 0
        '
        'sprList_Sheet9
        '
        Me.sprList_Sheet9.Reset()
        Me.sprList_Sheet9.SheetName = "입원대기"
        Me.sprList_Sheet9.RowCount = 0
        '
        'sprList_Sheet10
        '
        Me.sprList_Sheet10.Reset()
        Me.sprList_Sheet10.SheetName = "퇴원예정환자"
        Me.sprList_Sheet10.RowCount = 0
        '
        'sprList_Sheet11
        '
        Me.sprList_Sheet11.Reset()
        Me.sprList_Sheet11.SheetName = "퇴원완료환자"
        Me.sprList_Sheet11.RowCount = 0
        '
        'sprList_Sheet12
        '
        Me.sprList_Sheet12.Reset()
        Me.sprList_Sheet12.SheetName = "DC리스트"
        Me.sprList_Sheet12.RowCount = 0
        '
        'cmbSearch
        '
        Me.cmbSearch.Location = New System.Drawing.Point(0, 26)
        Me.cmbSearch.Size = New System.Drawing.Size(120, 21)
        Me.cmbSearch.Visible = False
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.TabIndex = 2
        '
        'Tab_Item0
        '
        Me.Tab_Item0.Text = "Tab0"
        Me.Tab_Item0.Name = "Tab_Item0"
        '
        'Tab_Item1
        '
        Me.Tab_Item1.Text = "Tab1"
        Me.Tab_Item1.Name = "Tab_Item1"
        '
        'Tab_Item2
        '
        Me.Tab_Item2.Text = "Tab2"
        Me.Tab_Item2.Name = "Tab_Item2"
        '
        'Tab_Item3
        '
        Me.Tab_Item3.Text = "Tab3"
        Me.Tab_Item3.Name = "Tab_Item3"
        '
        'Tab_Item4
        '
        Me.Tab_Item4.Text = "Tab4"
        Me.Tab_Item4.Name = "Tab_Item4"
        '
        'Tab_Item5
        '
        Me.Tab_Item5.Text = "Tab5"
        Me.Tab_Item5.Name = "Tab_Item5"
        '
        'Tab_Item6
        '
        Me.Tab_Item6.Text = "Tab6"
        Me.Tab_Item6.Name = "Tab_Item6"
        '
        'Tab_Item7
        '
        Me.Tab_Item7.Text = "Tab7"
        Me.Tab_Item7.Name = "Tab_Item7"
        '
        'Tab_Item8
        '
        Me.Tab_Item8.Text = "Tab8"
        Me.Tab_Item8.Name = "Tab_Item8"
        '
        'tab_item9
        '
        Me.tab_item9.Text = "Tab9"
        Me.tab_item9.Name = "tab_item9"
        '
        'ctms_BDList
        '
        Me.ctms_BDList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Transfer, Me.Consultation, Me.외출외박등록, Me.오더일자등록, Me.특정기간등록, Me.ToolStripSeparator2, Me.환자별Pickup, Me.환자별Acting, Me.ToolStripSeparator1, Me.환자별물리치료스케줄, Me.sep처방바코드, Me.처방바코드출력, Me.마약향정출력, Me.격리강박등록, Me.ToolStripSeparator5, Me.일괄간호기록입력, Me.네임밴드출력, Me.퇴원등록BDList, Me.ToolStripSeparator4, Me.엑셀저장, Me.sep바코드_병동, Me.환자바코드출력_병동, Me.보호자바코드출력_병동, Me.방문자바코드출력_병동, Me.열람요청sep_병동, Me.열람요청_병동, Me.tss문자전송_병동, Me.문자전송_병동})
        Me.ctms_BDList.Size = New System.Drawing.Size(200, 616)
        Me.ctms_BDList.Name = "ctms_BDList"
        '
        'Transfer
        '
        Me.Transfer.Text = "Transfer"
        Me.Transfer.Name = "Transfer"
        '
        'Consultation
        '
        Me.Consultation.Text = "Consultation"
        Me.Consultation.Name = "Consultation"
        '
        '외출외박등록
        '
        Me.외출외박등록.Text = "외출외박등록"
        Me.외출외박등록.Name = "외출외박등록"
        '
        '오더일자등록
        '
        Me.오더일자등록.Text = "오더일자등록"
        Me.오더일자등록.Name = "오더일자등록"
        '
        '특정기간등록
        '
        Me.특정기간등록.Text = "특정기간등록"
        Me.특정기간등록.Name = "특정기간등록"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        '환자별Pickup
        '
        Me.환자별Pickup.Text = "환자별Pickup"
        Me.환자별Pickup.Name = "환자별Pickup"
        '
        '환자별Acting
        '
        Me.환자별Acting.Text = "환자별Acting"
        Me.환자별Acting.Name = "환자별Acting"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        '환자별물리치료스케줄
        '
        Me.환자별물리치료스케줄.Text = "환자별물리치료스케줄"
        Me.환자별물리치료스케줄.Name = "환자별물리치료스케줄"
        '
        'sep처방바코드
        '
        Me.sep처방바코드.Name = "sep처방바코드"
        '
        '처방바코드출력
        '
        Me.처방바코드출력.Text = "처방바코드출력"
        Me.처방바코드출력.Name = "처방바코드출력"
        '
        '마약향정출력
        '
        Me.마약향정출력.Text = "마약향정출력"
        Me.마약향정출력.Name = "마약향정출력"
        '
        '격리강박등록
        '
        Me.격리강박등록.Text = "격리강박등록"
        Me.격리강박등록.Name = "격리강박등록"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        '일괄간호기록입력
        '
        Me.일괄간호기록입력.Text = "일괄간호기록입력"
        Me.일괄간호기록입력.Name = "일괄간호기록입력"
        '
        '네임밴드출력
        '
        Me.네임밴드출력.Text = "네임밴드출력"
        Me.네임밴드출력.Name = "네임밴드출력"
        '
        '퇴원등록BDList
        '
        Me.퇴원등록BDList.Text = "퇴원등록"
        Me.퇴원등록BDList.Name = "퇴원등록BDList"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        '엑셀저장
        '
        Me.엑셀저장.Text = "엑셀저장"
        Me.엑셀저장.Name = "엑셀저장"
        '
        'sep바코드_병동
        '
        Me.sep바코드_병동.Name = "sep바코드_병동"
        '
        '환자바코드출력_병동
        '
        Me.환자바코드출력_병동.Text = "환자바코드출력"
        Me.환자바코드출력_병동.Name = "환자바코드출력_병동"
        '
        '보호자바코드출력_병동
        '
        Me.보호자바코드출력_병동.Text = "보호자바코드출력"
        Me.보호자바코드출력_병동.Name = "보호자바코드출력_병동"
        '
        '방문자바코드출력_병동
        '
        Me.방문자바코드출력_병동.Text = "방문자바코드출력"
        Me.방문자바코드출력_병동.Name = "방문자바코드출력_병동"
        '
        '열람요청sep_병동
        '
        Me.열람요청sep_병동.Name = "열람요청sep_병동"
        '
        '열람요청_병동
        '
        Me.열람요청_병동.Text = "열람요청"
        Me.열람요청_병동.Name = "열람요청_병동"
        '
        'tss문자전송_병동
        '
        Me.tss문자전송_병동.Name = "tss문자전송_병동"
        '
        '문자전송_병동
        '
        Me.문자전송_병동.Text = "문자전송"
        Me.문자전송_병동.Name = "문자전송_병동"
        '
        'ctms_Tewon
        '
        Me.ctms_Tewon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.퇴원등록, Me.퇴원등록취소, Me.퇴원예정삭제ToolStripMenuItem})
        Me.ctms_Tewon.Size = New System.Drawing.Size(200, 66)
        Me.ctms_Tewon.Name = "ctms_Tewon"
        '
        '퇴원등록
        '
        Me.퇴원등록.Text = "퇴원등록"
        Me.퇴원등록.Name = "퇴원등록"
        '
        '퇴원등록취소
        '
        Me.퇴원등록취소.Text = "퇴원등록취소"
        Me.퇴원등록취소.Name = "퇴원등록취소"
        '
        '퇴원예정삭제ToolStripMenuItem
        '
        Me.퇴원예정삭제ToolStripMenuItem.Text = "퇴원예정삭제"
        Me.퇴원예정삭제ToolStripMenuItem.Name = "퇴원예정삭제ToolStripMenuItem"
        '
        'ctms_TewonComp
        '
        Me.ctms_TewonComp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.퇴원취소ToolStripMenuItem})
        Me.ctms_TewonComp.Size = New System.Drawing.Size(200, 22)
        Me.ctms_TewonComp.Name = "ctms_TewonComp"
        '
        '퇴원취소ToolStripMenuItem
        '
        Me.퇴원취소ToolStripMenuItem.Text = "퇴원취소"
        Me.퇴원취소ToolStripMenuItem.Name = "퇴원취소ToolStripMenuItem"
        '
        'ctms_DCList
        '
        Me.ctms_DCList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DC환자별Pickup})
        Me.ctms_DCList.Size = New System.Drawing.Size(200, 22)
        Me.ctms_DCList.Name = "ctms_DCList"
        '
        'DC환자별Pickup
        '
        Me.DC환자별Pickup.Text = "DC환자별Pickup"
        Me.DC환자별Pickup.Name = "DC환자별Pickup"
        '
        'TreatmentContextMenu
        '
        Me.TreatmentContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.병실변경Jinryoib, Me.TransferJinryoib, Me.ConsultationJinryoib, Me.외출외박등록Jinryoib, Me.특정기간등록Jinryoib, Me.오더일자등록Jinryoib, Me.타과선택jinryoIb, Me.예약등록JInryoIb, Me.코로나19국비지원등록, Me.ToolStripSeparator6, Me.격리강박등록JinryoIb, Me.퇴원등록Jinryo, Me.퇴원자료정리JinryoIb, Me.sepNameBand, Me.네임밴드출력JinryoIb, Me.sep바코드Jinryoib, Me.환자바코드출력jinryoib, Me.보호자바코드출력jinryoib, Me.방문자바코드출력jinryoib, Me.ToolStripSeparator7, Me.엑셀저장JinryoIB, Me.열람요청sep_진료입원, Me.열람요청_진료입원, Me.tss문자전송_진료입원, Me.문자전송_진료입원})
        Me.TreatmentContextMenu.Size = New System.Drawing.Size(200, 550)
        Me.TreatmentContextMenu.Name = "TreatmentContextMenu"
        '
        '병실변경Jinryoib
        '
        Me.병실변경Jinryoib.Text = "병실변경"
        Me.병실변경Jinryoib.Name = "병실변경Jinryoib"
        '
        'TransferJinryoib
        '
        Me.TransferJinryoib.Text = "Transfer"
        Me.TransferJinryoib.Name = "TransferJinryoib"
        '
        'ConsultationJinryoib
        '
        Me.ConsultationJinryoib.Text = "Consultation"
        Me.ConsultationJinryoib.Name = "ConsultationJinryoib"
        '
        '외출외박등록Jinryoib
        '
        Me.외출외박등록Jinryoib.Text = "외출외박등록"
        Me.외출외박등록Jinryoib.Name = "외출외박등록Jinryoib"
        '
        '특정기간등록Jinryoib
        '
        Me.특정기간등록Jinryoib.Text = "특정기간등록"
        Me.특정기간등록Jinryoib.Name = "특정기간등록Jinryoib"
        '
        '오더일자등록Jinryoib
        '
        Me.오더일자등록Jinryoib.Text = "오더일자등록"
        Me.오더일자등록Jinryoib.Name = "오더일자등록Jinryoib"
        '
        '타과선택jinryoIb
        '
        Me.타과선택jinryoIb.Text = "타과선택"
        Me.타과선택jinryoIb.Name = "타과선택jinryoIb"
        '
        '예약등록JInryoIb
        '
        Me.예약등록JInryoIb.Text = "예약등록"
        Me.예약등록JInryoIb.Name = "예약등록JInryoIb"
        '
        '코로나19국비지원등록
        '
        Me.코로나19국비지원등록.Text = "코로나19국비지원등록"
        Me.코로나19국비지원등록.Name = "코로나19국비지원등록"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        '격리강박등록JinryoIb
        '
        Me.격리강박등록JinryoIb.Text = "격리강박등록"
        Me.격리강박등록JinryoIb.Name = "격리강박등록JinryoIb"
        '
        '퇴원등록Jinryo
        '
        Me.퇴원등록Jinryo.Text = "퇴원등록"
        Me.퇴원등록Jinryo.Name = "퇴원등록Jinryo"
        '
        '퇴원자료정리JinryoIb
        '
        Me.퇴원자료정리JinryoIb.Text = "퇴원자료정리"
        Me.퇴원자료정리JinryoIb.Name = "퇴원자료정리JinryoIb"
        '
        'sepNameBand
        '
        Me.sepNameBand.Name = "sepNameBand"
        '
        '네임밴드출력JinryoIb
        '
        Me.네임밴드출력JinryoIb.Text = "네임밴드출력"
        Me.네임밴드출력JinryoIb.Name = "네임밴드출력JinryoIb"
        '
        'sep바코드Jinryoib
        '
        Me.sep바코드Jinryoib.Name = "sep바코드Jinryoib"
        '
        '환자바코드출력jinryoib
        '
        Me.환자바코드출력jinryoib.Text = "환자바코드출력"
        Me.환자바코드출력jinryoib.Name = "환자바코드출력jinryoib"
        '
        '보호자바코드출력jinryoib
        '
        Me.보호자바코드출력jinryoib.Text = "보호자바코드출력"
        Me.보호자바코드출력jinryoib.Name = "보호자바코드출력jinryoib"
        '
        '방문자바코드출력jinryoib
        '
        Me.방문자바코드출력jinryoib.Text = "방문자바코드출력"
        Me.방문자바코드출력jinryoib.Name = "방문자바코드출력jinryoib"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        '엑셀저장JinryoIB
        '
        Me.엑셀저장JinryoIB.Text = "엑셀저장"
        Me.엑셀저장JinryoIB.Name = "엑셀저장JinryoIB"
        '
        '열람요청sep_진료입원
        '
        Me.열람요청sep_진료입원.Name = "열람요청sep_진료입원"
        '
        '열람요청_진료입원
        '
        Me.열람요청_진료입원.Text = "열람요청"
        Me.열람요청_진료입원.Name = "열람요청_진료입원"
        '
        'tss문자전송_진료입원
        '
        Me.tss문자전송_진료입원.Name = "tss문자전송_진료입원"
        '
        '문자전송_진료입원
        '
        Me.문자전송_진료입원.Text = "문자전송"
        Me.문자전송_진료입원.Name = "문자전송_진료입원"
        '
        'ctms_Consult
        '
        Me.ctms_Consult.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportConsult, Me.tsmi열람요청})
        Me.ctms_Consult.Size = New System.Drawing.Size(200, 44)
        Me.ctms_Consult.Name = "ctms_Consult"
        '
        'ReportConsult
        '
        Me.ReportConsult.Text = "ReportConsult"
        Me.ReportConsult.Name = "ReportConsult"
        '
        'tsmi열람요청
        '
        Me.tsmi열람요청.Text = "열람요청"
        Me.tsmi열람요청.Name = "tsmi열람요청"
        '
        'ReceptionContextMenu
        '
        Me.ReceptionContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.접수취소_we, Me.수납취소_we, Me.진료대기로전송_we, Me.완료취소JinryoWe, Me.Consultation_we, Me.Report_we, Me.예약등록JinryoWe, Me.검진대상자정보JinryoWe, Me.환자바코드출력JinWe, Me.ToolStripSeparator3, Me.처방전출력JinryoWe, Me.안검사항목변경JinryoWe, Me.tss네임밴드출력, Me.네임밴드출력JinryoWe, Me.ToolStripSeparator8, Me.엑셀저장JinryoWe, Me.열람요청sep_진료외래, Me.열람요청_진료외래, Me.ToolStripSeparator9, Me.tss문자전송_진료외래, Me.문자전송_진료외래})
        Me.ReceptionContextMenu.Size = New System.Drawing.Size(200, 462)
        Me.ReceptionContextMenu.Name = "ReceptionContextMenu"
        '
        '접수취소_we
        '
        Me.접수취소_we.Text = "접수취소"
        Me.접수취소_we.Name = "접수취소_we"
        '
        '수납취소_we
        '
        Me.수납취소_we.Text = "수납취소"
        Me.수납취소_we.Name = "수납취소_we"
        '
        '진료대기로전송_we
        '
        Me.진료대기로전송_we.Text = "진료대기로전송"
        Me.진료대기로전송_we.Name = "진료대기로전송_we"
        '
        '완료취소JinryoWe
        '
        Me.완료취소JinryoWe.Text = "완료취소"
        Me.완료취소JinryoWe.Name = "완료취소JinryoWe"
        '
        'Consultation_we
        '
        Me.Consultation_we.Text = "Consultation"
        Me.Consultation_we.Name = "Consultation_we"
        '
        'Report_we
        '
        Me.Report_we.Text = "Report"
        Me.Report_we.Name = "Report_we"
        '
        '예약등록JinryoWe
        '
        Me.예약등록JinryoWe.Text = "예약등록"
        Me.예약등록JinryoWe.Name = "예약등록JinryoWe"
        '
        '검진대상자정보JinryoWe
        '
        Me.검진대상자정보JinryoWe.Text = "검진대상자정보"
        Me.검진대상자정보JinryoWe.Name = "검진대상자정보JinryoWe"
        '
        '환자바코드출력JinWe
        '
        Me.환자바코드출력JinWe.Text = "환자바코드출력"
        Me.환자바코드출력JinWe.Name = "환자바코드출력JinWe"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        '처방전출력JinryoWe
        '
        Me.처방전출력JinryoWe.Text = "처방전출력"
        Me.처방전출력JinryoWe.Name = "처방전출력JinryoWe"
        '
        '안검사항목변경JinryoWe
        '
        Me.안검사항목변경JinryoWe.Text = "안검사항목변경"
        Me.안검사항목변경JinryoWe.Name = "안검사항목변경JinryoWe"
        '
        'tss네임밴드출력
        '
        Me.tss네임밴드출력.Name = "tss네임밴드출력"
        '
        '네임밴드출력JinryoWe
        '
        Me.네임밴드출력JinryoWe.Text = "네임밴드출력"
        Me.네임밴드출력JinryoWe.Name = "네임밴드출력JinryoWe"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        '엑셀저장JinryoWe
        '
        Me.엑셀저장JinryoWe.Text = "엑셀저장"
        Me.엑셀저장JinryoWe.Name = "엑셀저장JinryoWe"
        '
        '열람요청sep_진료외래
        '
        Me.열람요청sep_진료외래.Name = "열람요청sep_진료외래"
        '
        '열람요청_진료외래
        '
        Me.열람요청_진료외래.Text = "열람요청"
        Me.열람요청_진료외래.Name = "열람요청_진료외래"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'tss문자전송_진료외래
        '
        Me.tss문자전송_진료외래.Name = "tss문자전송_진료외래"
        '
        '문자전송_진료외래
        '
        Me.문자전송_진료외래.Text = "문자전송"
        Me.문자전송_진료외래.Name = "문자전송_진료외래"
        '
        'ctms_optometry
        '
        Me.ctms_optometry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctms_optometry_안검사항목변경})
        Me.ctms_optometry.Size = New System.Drawing.Size(200, 22)
        Me.ctms_optometry.Name = "ctms_optometry"
        '
        'ctms_optometry_안검사항목변경
        '
        Me.ctms_optometry_안검사항목변경.Text = "안검사항목변경"
        Me.ctms_optometry_안검사항목변경.Name = "ctms_optometry_안검사항목변경"
        '
        'ctmsSpreadColumnSetting
        '
        Me.ctmsSpreadColumnSetting.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.열위치설정ToolStripMenuItem})
        Me.ctmsSpreadColumnSetting.Size = New System.Drawing.Size(200, 22)
        Me.ctmsSpreadColumnSetting.Name = "ctmsSpreadColumnSetting"
        '
        '열위치설정ToolStripMenuItem
        '
        Me.열위치설정ToolStripMenuItem.Text = "열위치설정"
        Me.열위치설정ToolStripMenuItem.Name = "열위치설정ToolStripMenuItem"
        '
        'ctms_Gumjin
        '
        Me.ctms_Gumjin.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.검진대상자정보JinryoGJ})
        Me.ctms_Gumjin.Size = New System.Drawing.Size(200, 22)
        Me.ctms_Gumjin.Name = "ctms_Gumjin"
        '
        '검진대상자정보JinryoGJ
        '
        Me.검진대상자정보JinryoGJ.Text = "검진대상자정보"
        Me.검진대상자정보JinryoGJ.Name = "검진대상자정보JinryoGJ"
        For Each sv As FarPoint.Win.Spread.SheetView In Me.sprList.Sheets
            ListColumnsSet(sv)
        Next
        '
        'JdIbForm
        '
        Me.Controls.Add(Me.cmbSearch)
        Me.Controls.Add(Me.sprList)
        Me.Controls.Add(Me.Tab_Main)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Size = New System.Drawing.Size(800, 600)
        Me.Name = "JdIbForm"
        CType(Me.sprList_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>Gives a list sheet its two header rows and the named columns.</summary>
    Private Sub ListColumnsSet(sv As FarPoint.Win.Spread.SheetView)
        Dim names() As String = {"보", "차트번호", "수진자명", "성별", "성", "나이", "숫자나이", "생년월일", "병실", "유형", "종별", "진료실", "진찰", "사업", "구분", "외/입", "공상", "보훈", "보훈구분", "과세", "등급", "장기요양등급", "접수일자", "시간", "진료일", "수납일자", "수납시간", "입원일자", "입원시간", "입원유형", "입원종류", "HD", "POD", "수술일자", "퇴원예정", "퇴원예정일", "퇴원예정시간", "퇴원일", "퇴원일자", "퇴원시간", "내원사유", "상태", "A", "P", "C", "경과", "경과(T)", "초진(T)", "지시", "PRN", "인슐린", "인슐린처방", "DC", "추가", "타", "Self", "셀프", "Consult", "지원", "약", "주사", "물리", "처치", "검사", "방사", "한방", "투약", "시술", "변경", "외박", "ADL", "낙상", "욕창", "통증", "폐렴", "MMSE", "GDS", "CDR", "화재대피유형", "pState1", "pState2", "pState3", "pState4", "pState5", "pState6", "pState7", "pState8", "pState9", "pState10", "검사항목", "검사여부", "안과검사", "건강검진", "건강보험유형", "일반검진", "암검진", "영유아검진", "입력일시", "바로가기"}
        Dim checks() As String = {"DC", "PRN", "Self", "경과", "보", "인슐린", "지시", "추가"}
        sv.ColumnHeader.RowCount = 2
        sv.ColumnCount = names.Length
        For i As Integer = 0 To names.Length - 1
            sv.ColumnHeader.Cells(0, i).Value = names(i)
            sv.Columns(i).Tag = names(i)
            If Array.IndexOf(checks, names(i)) >= 0 Then sv.Columns(i).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Next
    End Sub

End Class
