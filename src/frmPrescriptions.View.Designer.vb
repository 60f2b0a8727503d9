' View of frmPrescriptions (the order sheet): the period and filter bar on top, the order grid with
' one sheet per order list the code selects by name (진료내역 first, then 처치및수술, 검사, 방사선, PRN,
' 인슐린처방, Acting, 한방투약처방, 한방시술료, 한방검사료, 전체내역, Verbal Order, OrderDay, 타과오더,
' DC 처방), the header search box, and the right-click menus. Every sheet carries every column the code
' looks up by name, with the name as its label and its tag. OrderTimer is made with its field.
Partial Class frmPrescriptions

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dtiSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.EndDateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btn1Day = New DevComponents.DotNetBar.ButtonX()
        Me.btn7Day = New DevComponents.DotNetBar.ButtonX()
        Me.btn1Month = New DevComponents.DotNetBar.ButtonX()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.pnlOk = New System.Windows.Forms.Panel()
        Me.optPAll = New System.Windows.Forms.RadioButton()
        Me.optPOk = New System.Windows.Forms.RadioButton()
        Me.optPNo = New System.Windows.Forms.RadioButton()
        Me.optPickup = New System.Windows.Forms.RadioButton()
        Me.optActing = New System.Windows.Forms.RadioButton()
        Me.chkNurseShow = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkAllTime = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkOrderDay = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTewonYak = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PrescriptionSpread = New FarPoint.Win.Spread.FpSpread()
        Me.txtSpread = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ctms처방메뉴 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.처방줄지우기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방모두지우기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방주요증상지정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방참고사항입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방의뢰일자변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방타상병진료 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방타상병진료_상해외인 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방타상병진료취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방방사선판독입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방의약품정보조회 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방반복방법선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방코드처방내역 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방코드과거내역 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep처방코드전송 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방코드전송 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방면허번호변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방준용명칭등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방퇴원약설정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방퇴원약설정취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방응급실입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방응급실입력취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep수술실입력 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방수술실입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방투석실입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방수술실or투석실입력취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방투석실입력취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방경혈선택추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방경혈선택추가2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방가루약설정제외 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방가루약설정제외취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep7 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방sep전일오더변경확인 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방전일오더변경확인 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep검체채취일자 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방검체채취일자등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep재입원 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방재입원등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방재입원등록취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sep처방경과기록에입력 = New System.Windows.Forms.ToolStripSeparator()
        Me.처방경과기록에입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.처방sepAI = New System.Windows.Forms.ToolStripSeparator()
        Me.처방AI상병추천 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsALL = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.시간수정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.미투약사유입력 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRN종료일자변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss처방으로전송 = New System.Windows.Forms.ToolStripSeparator()
        Me.전체내역처방으로전송 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRN처방으로전송_간호 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체처방으로전송간호 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms타과오더 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.타과의약품정보조회 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms의뢰기관메뉴 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.위탁검사의뢰기관 = New System.Windows.Forms.ToolStripMenuItem()
        Me.방사선판독의뢰기관 = New System.Windows.Forms.ToolStripMenuItem()
        Me.마취전문의 = New System.Windows.Forms.ToolStripMenuItem()
        Me.위탁진료의뢰기관 = New System.Windows.Forms.ToolStripMenuItem()
        Me.공동시설의뢰기관 = New System.Windows.Forms.ToolStripMenuItem()
        Me.개방병원의뢰기관 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.의뢰기관선택취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsPRN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PRN일자삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRN삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRN코드반복 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms버발오더 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.버발오더확인 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.버발전체선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.버발전체취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRN처방으로전송 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctms참고사항 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.참고사항등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprCb_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_처치및수술 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_검사 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_방사선 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_PRN = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_인슐린처방 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_Acting = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_한방투약처방 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_한방시술료 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_한방검사료 = New FarPoint.Win.Spread.SheetView()
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_OrderDay = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_타과오더 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCb_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop.SuspendLayout()
        Me.pnlOk.SuspendLayout()
        CType(Me.PrescriptionSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_처치및수술, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_검사, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_방사선, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_PRN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_인슐린처방, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_Acting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_한방투약처방, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_한방시술료, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_한방검사료, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_OrderDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_타과오더, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCb_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.chkTewonYak)
        Me.pnlTop.Controls.Add(Me.chkOrderDay)
        Me.pnlTop.Controls.Add(Me.chkAllTime)
        Me.pnlTop.Controls.Add(Me.chkNurseShow)
        Me.pnlTop.Controls.Add(Me.optActing)
        Me.pnlTop.Controls.Add(Me.optPickup)
        Me.pnlTop.Controls.Add(Me.pnlOk)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.Controls.Add(Me.btnSearch)
        Me.pnlTop.Controls.Add(Me.btn1Month)
        Me.pnlTop.Controls.Add(Me.btn7Day)
        Me.pnlTop.Controls.Add(Me.btn1Day)
        Me.pnlTop.Controls.Add(Me.EndDateInput)
        Me.pnlTop.Controls.Add(Me.dtiSymd)
        Me.pnlTop.Controls.Add(Me.LabelX1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Size = New System.Drawing.Size(900, 58)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 0
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(4, 6)
        Me.LabelX1.Size = New System.Drawing.Size(40, 21)
        Me.LabelX1.Text = "기간"
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.TabIndex = 0
        '
        'dtiSymd
        '
        Me.dtiSymd.Location = New System.Drawing.Point(46, 6)
        Me.dtiSymd.Size = New System.Drawing.Size(105, 21)
        Me.dtiSymd.Name = "dtiSymd"
        Me.dtiSymd.TabIndex = 1
        '
        'EndDateInput
        '
        Me.EndDateInput.Location = New System.Drawing.Point(155, 6)
        Me.EndDateInput.Size = New System.Drawing.Size(105, 21)
        Me.EndDateInput.Name = "EndDateInput"
        Me.EndDateInput.TabIndex = 2
        '
        'btn1Day
        '
        Me.btn1Day.Location = New System.Drawing.Point(264, 5)
        Me.btn1Day.Size = New System.Drawing.Size(44, 23)
        Me.btn1Day.Text = "1일"
        Me.btn1Day.Name = "btn1Day"
        Me.btn1Day.TabIndex = 3
        '
        'btn7Day
        '
        Me.btn7Day.Location = New System.Drawing.Point(310, 5)
        Me.btn7Day.Size = New System.Drawing.Size(44, 23)
        Me.btn7Day.Text = "7일"
        Me.btn7Day.Name = "btn7Day"
        Me.btn7Day.TabIndex = 4
        '
        'btn1Month
        '
        Me.btn1Month.Location = New System.Drawing.Point(356, 5)
        Me.btn1Month.Size = New System.Drawing.Size(50, 23)
        Me.btn1Month.Text = "1개월"
        Me.btn1Month.Name = "btn1Month"
        Me.btn1Month.TabIndex = 5
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(410, 5)
        Me.btnSearch.Size = New System.Drawing.Size(60, 23)
        Me.btnSearch.Text = "조회"
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 6
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(826, 5)
        Me.btnSave.Size = New System.Drawing.Size(70, 23)
        Me.btnSave.Text = "저장"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 7
        '
        'pnlOk
        '
        Me.pnlOk.Controls.Add(Me.optPNo)
        Me.pnlOk.Controls.Add(Me.optPOk)
        Me.pnlOk.Controls.Add(Me.optPAll)
        Me.pnlOk.Location = New System.Drawing.Point(4, 31)
        Me.pnlOk.Size = New System.Drawing.Size(200, 24)
        Me.pnlOk.Name = "pnlOk"
        Me.pnlOk.TabIndex = 8
        '
        'optPAll
        '
        Me.optPAll.Location = New System.Drawing.Point(2, 2)
        Me.optPAll.Size = New System.Drawing.Size(60, 20)
        Me.optPAll.Text = "전체"
        Me.optPAll.Checked = True
        Me.optPAll.Name = "optPAll"
        Me.optPAll.TabIndex = 0
        '
        'optPOk
        '
        Me.optPOk.Location = New System.Drawing.Point(64, 2)
        Me.optPOk.Size = New System.Drawing.Size(64, 20)
        Me.optPOk.Text = "확인"
        Me.optPOk.Name = "optPOk"
        Me.optPOk.TabIndex = 1
        '
        'optPNo
        '
        Me.optPNo.Location = New System.Drawing.Point(130, 2)
        Me.optPNo.Size = New System.Drawing.Size(66, 20)
        Me.optPNo.Text = "미확인"
        Me.optPNo.Name = "optPNo"
        Me.optPNo.TabIndex = 2
        '
        'optPickup
        '
        Me.optPickup.Location = New System.Drawing.Point(210, 33)
        Me.optPickup.Size = New System.Drawing.Size(70, 20)
        Me.optPickup.Text = "Pickup"
        Me.optPickup.Checked = True
        Me.optPickup.Name = "optPickup"
        Me.optPickup.TabIndex = 9
        '
        'optActing
        '
        Me.optActing.Location = New System.Drawing.Point(282, 33)
        Me.optActing.Size = New System.Drawing.Size(70, 20)
        Me.optActing.Text = "Acting"
        Me.optActing.Name = "optActing"
        Me.optActing.TabIndex = 10
        '
        'chkNurseShow
        '
        Me.chkNurseShow.Location = New System.Drawing.Point(356, 33)
        Me.chkNurseShow.Size = New System.Drawing.Size(90, 20)
        Me.chkNurseShow.Text = "간호사표시"
        Me.chkNurseShow.Name = "chkNurseShow"
        Me.chkNurseShow.TabIndex = 11
        '
        'chkAllTime
        '
        Me.chkAllTime.Location = New System.Drawing.Point(448, 33)
        Me.chkAllTime.Size = New System.Drawing.Size(90, 20)
        Me.chkAllTime.Text = "전체시간"
        Me.chkAllTime.Name = "chkAllTime"
        Me.chkAllTime.TabIndex = 12
        '
        'chkOrderDay
        '
        Me.chkOrderDay.Location = New System.Drawing.Point(540, 33)
        Me.chkOrderDay.Size = New System.Drawing.Size(90, 20)
        Me.chkOrderDay.Text = "OrderDay"
        Me.chkOrderDay.Name = "chkOrderDay"
        Me.chkOrderDay.TabIndex = 13
        '
        'chkTewonYak
        '
        Me.chkTewonYak.Location = New System.Drawing.Point(632, 33)
        Me.chkTewonYak.Size = New System.Drawing.Size(90, 20)
        Me.chkTewonYak.Text = "퇴원약"
        Me.chkTewonYak.Name = "chkTewonYak"
        Me.chkTewonYak.TabIndex = 14
        '
        'PrescriptionSpread
        '
        Me.PrescriptionSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrescriptionSpread.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.PrescriptionSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCb_진료내역, Me.sprCb_처치및수술, Me.sprCb_검사, Me.sprCb_방사선, New FarPoint.Win.Spread.SheetView() With {.SheetName = "투석", .RowCount = 0}, Me.sprCb_PRN, Me.sprCb_인슐린처방, Me.sprCb_Acting, Me.sprCb_한방투약처방, Me.sprCb_한방시술료, Me.sprCb_한방검사료, Me.SheetView3, Me.SheetView1, Me.sprCb_OrderDay, Me.sprCb_타과오더, Me.sprCb_Sheet1, Me.sprCb_Sheet2})
        Me.PrescriptionSpread.Name = "PrescriptionSpread"
        Me.PrescriptionSpread.TabIndex = 1
        '
        'sprCb_진료내역
        '
        Me.sprCb_진료내역.Reset()
        Me.sprCb_진료내역.SheetName = "진료내역"
        Me.sprCb_진료내역.RowCount = 0
        '
        'sprCb_처치및수술
        '
        Me.sprCb_처치및수술.Reset()
        Me.sprCb_처치및수술.SheetName = "처치및수술"
        Me.sprCb_처치및수술.RowCount = 0
        '
        'sprCb_검사
        '
        Me.sprCb_검사.Reset()
        Me.sprCb_검사.SheetName = "검사"
        Me.sprCb_검사.RowCount = 0
        '
        'sprCb_방사선
        '
        Me.sprCb_방사선.Reset()
        Me.sprCb_방사선.SheetName = "방사선"
        Me.sprCb_방사선.RowCount = 0
        '
        'sprCb_PRN
        '
        Me.sprCb_PRN.Reset()
        Me.sprCb_PRN.SheetName = "PRN"
        Me.sprCb_PRN.RowCount = 0
        '
        'sprCb_인슐린처방
        '
        Me.sprCb_인슐린처방.Reset()
        Me.sprCb_인슐린처방.SheetName = "인슐린처방"
        Me.sprCb_인슐린처방.RowCount = 0
        '
        'sprCb_Acting
        '
        Me.sprCb_Acting.Reset()
        Me.sprCb_Acting.SheetName = "Acting"
        Me.sprCb_Acting.RowCount = 0
        '
        'sprCb_한방투약처방
        '
        Me.sprCb_한방투약처방.Reset()
        Me.sprCb_한방투약처방.SheetName = "한방투약처방"
        Me.sprCb_한방투약처방.RowCount = 0
        '
        'sprCb_한방시술료
        '
        Me.sprCb_한방시술료.Reset()
        Me.sprCb_한방시술료.SheetName = "한방시술료"
        Me.sprCb_한방시술료.RowCount = 0
        '
        'sprCb_한방검사료
        '
        Me.sprCb_한방검사료.Reset()
        Me.sprCb_한방검사료.SheetName = "한방검사료"
        Me.sprCb_한방검사료.RowCount = 0
        '
        'SheetView3
        '
        Me.SheetView3.Reset()
        Me.SheetView3.SheetName = "전체내역"
        Me.SheetView3.RowCount = 0
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Verbal Order"
        Me.SheetView1.RowCount = 0
        '
        'sprCb_OrderDay
        '
        Me.sprCb_OrderDay.Reset()
        Me.sprCb_OrderDay.SheetName = "OrderDay"
        Me.sprCb_OrderDay.RowCount = 0
        '
        'sprCb_타과오더
        '
        Me.sprCb_타과오더.Reset()
        Me.sprCb_타과오더.SheetName = "타과오더"
        Me.sprCb_타과오더.RowCount = 0
        '
        'sprCb_Sheet1
        '
        Me.sprCb_Sheet1.Reset()
        Me.sprCb_Sheet1.SheetName = "DC 처방"
        Me.sprCb_Sheet1.RowCount = 0
        '
        'sprCb_Sheet2
        '
        Me.sprCb_Sheet2.Reset()
        Me.sprCb_Sheet2.SheetName = "Sheet2"
        Me.sprCb_Sheet2.RowCount = 0
        Me.sprCb_Sheet2.Visible = False
        '
        'txtSpread
        '
        Me.txtSpread.Location = New System.Drawing.Point(0, 58)
        Me.txtSpread.Size = New System.Drawing.Size(120, 21)
        Me.txtSpread.Visible = False
        Me.txtSpread.Name = "txtSpread"
        Me.txtSpread.TabIndex = 2
        '
        'ctms처방메뉴
        '
        Me.ctms처방메뉴.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.처방줄지우기, Me.처방모두지우기, Me.처방주요증상지정, Me.처방참고사항입력, Me.처방의뢰일자변경, Me.처방타상병진료, Me.처방타상병진료_상해외인, Me.처방타상병진료취소, Me.처방방사선판독입력, Me.처방sep1, Me.처방의약품정보조회, Me.처방반복방법선택, Me.처방sep2, Me.처방코드처방내역, Me.처방코드과거내역, Me.처방sep처방코드전송, Me.처방코드전송, Me.처방sep3, Me.처방면허번호변경, Me.처방준용명칭등록, Me.처방sep4, Me.처방퇴원약설정, Me.처방퇴원약설정취소, Me.처방sep5, Me.처방응급실입력, Me.처방응급실입력취소, Me.처방sep수술실입력, Me.처방수술실입력, Me.처방투석실입력, Me.처방수술실or투석실입력취소, Me.처방투석실입력취소, Me.처방sep6, Me.처방경혈선택추가, Me.처방경혈선택추가2, Me.처방가루약설정제외, Me.처방가루약설정제외취소, Me.처방sep7, Me.처방sep전일오더변경확인, Me.처방전일오더변경확인, Me.처방sep검체채취일자, Me.처방검체채취일자등록, Me.처방sep재입원, Me.처방재입원등록, Me.처방재입원등록취소, Me.처방sep처방경과기록에입력, Me.처방경과기록에입력, Me.처방sepAI, Me.처방AI상병추천})
        Me.ctms처방메뉴.Size = New System.Drawing.Size(200, 1056)
        Me.ctms처방메뉴.Name = "ctms처방메뉴"
        '
        '처방줄지우기
        '
        Me.처방줄지우기.Text = "줄지우기"
        Me.처방줄지우기.Name = "처방줄지우기"
        '
        '처방모두지우기
        '
        Me.처방모두지우기.Text = "모두지우기"
        Me.처방모두지우기.Name = "처방모두지우기"
        '
        '처방주요증상지정
        '
        Me.처방주요증상지정.Text = "주요증상지정"
        Me.처방주요증상지정.Name = "처방주요증상지정"
        '
        '처방참고사항입력
        '
        Me.처방참고사항입력.Text = "참고사항입력"
        Me.처방참고사항입력.Name = "처방참고사항입력"
        '
        '처방의뢰일자변경
        '
        Me.처방의뢰일자변경.Text = "의뢰일자변경"
        Me.처방의뢰일자변경.Name = "처방의뢰일자변경"
        '
        '처방타상병진료
        '
        Me.처방타상병진료.Text = "타상병진료"
        Me.처방타상병진료.Name = "처방타상병진료"
        '
        '처방타상병진료_상해외인
        '
        Me.처방타상병진료_상해외인.Text = "타상병진료 상해외인"
        Me.처방타상병진료_상해외인.Name = "처방타상병진료_상해외인"
        '
        '처방타상병진료취소
        '
        Me.처방타상병진료취소.Text = "타상병진료취소"
        Me.처방타상병진료취소.Name = "처방타상병진료취소"
        '
        '처방방사선판독입력
        '
        Me.처방방사선판독입력.Text = "방사선판독입력"
        Me.처방방사선판독입력.Name = "처방방사선판독입력"
        '
        '처방sep1
        '
        Me.처방sep1.Name = "처방sep1"
        '
        '처방의약품정보조회
        '
        Me.처방의약품정보조회.Text = "의약품정보조회"
        Me.처방의약품정보조회.Name = "처방의약품정보조회"
        '
        '처방반복방법선택
        '
        Me.처방반복방법선택.Text = "반복방법선택"
        Me.처방반복방법선택.Name = "처방반복방법선택"
        '
        '처방sep2
        '
        Me.처방sep2.Name = "처방sep2"
        '
        '처방코드처방내역
        '
        Me.처방코드처방내역.Text = "코드처방내역"
        Me.처방코드처방내역.Name = "처방코드처방내역"
        '
        '처방코드과거내역
        '
        Me.처방코드과거내역.Text = "코드과거내역"
        Me.처방코드과거내역.Name = "처방코드과거내역"
        '
        '처방sep처방코드전송
        '
        Me.처방sep처방코드전송.Name = "처방sep처방코드전송"
        '
        '처방코드전송
        '
        Me.처방코드전송.Text = "코드전송"
        Me.처방코드전송.Name = "처방코드전송"
        '
        '처방sep3
        '
        Me.처방sep3.Name = "처방sep3"
        '
        '처방면허번호변경
        '
        Me.처방면허번호변경.Text = "면허번호변경"
        Me.처방면허번호변경.Name = "처방면허번호변경"
        '
        '처방준용명칭등록
        '
        Me.처방준용명칭등록.Text = "준용명칭등록"
        Me.처방준용명칭등록.Name = "처방준용명칭등록"
        '
        '처방sep4
        '
        Me.처방sep4.Name = "처방sep4"
        '
        '처방퇴원약설정
        '
        Me.처방퇴원약설정.Text = "퇴원약설정"
        Me.처방퇴원약설정.Name = "처방퇴원약설정"
        '
        '처방퇴원약설정취소
        '
        Me.처방퇴원약설정취소.Text = "퇴원약설정취소"
        Me.처방퇴원약설정취소.Name = "처방퇴원약설정취소"
        '
        '처방sep5
        '
        Me.처방sep5.Name = "처방sep5"
        '
        '처방응급실입력
        '
        Me.처방응급실입력.Text = "응급실입력"
        Me.처방응급실입력.Name = "처방응급실입력"
        '
        '처방응급실입력취소
        '
        Me.처방응급실입력취소.Text = "응급실입력취소"
        Me.처방응급실입력취소.Name = "처방응급실입력취소"
        '
        '처방sep수술실입력
        '
        Me.처방sep수술실입력.Name = "처방sep수술실입력"
        '
        '처방수술실입력
        '
        Me.처방수술실입력.Text = "수술실입력"
        Me.처방수술실입력.Name = "처방수술실입력"
        '
        '처방투석실입력
        '
        Me.처방투석실입력.Text = "투석실입력"
        Me.처방투석실입력.Name = "처방투석실입력"
        '
        '처방수술실or투석실입력취소
        '
        Me.처방수술실or투석실입력취소.Text = "수술실or투석실입력취소"
        Me.처방수술실or투석실입력취소.Name = "처방수술실or투석실입력취소"
        '
        '처방투석실입력취소
        '
        Me.처방투석실입력취소.Text = "투석실입력취소"
        Me.처방투석실입력취소.Name = "처방투석실입력취소"
        '
        '처방sep6
        '
        Me.처방sep6.Name = "처방sep6"
        '
        '처방경혈선택추가
        '
        Me.처방경혈선택추가.Text = "경혈선택추가"
        Me.처방경혈선택추가.Name = "처방경혈선택추가"
        '
        '처방경혈선택추가2
        '
        Me.처방경혈선택추가2.Text = "경혈선택추가2"
        Me.처방경혈선택추가2.Name = "처방경혈선택추가2"
        '
        '처방가루약설정제외
        '
        Me.처방가루약설정제외.Text = "가루약설정제외"
        Me.처방가루약설정제외.Name = "처방가루약설정제외"
        '
        '처방가루약설정제외취소
        '
        Me.처방가루약설정제외취소.Text = "가루약설정제외취소"
        Me.처방가루약설정제외취소.Name = "처방가루약설정제외취소"
        '
        '처방sep7
        '
        Me.처방sep7.Name = "처방sep7"
        '
        '처방sep전일오더변경확인
        '
        Me.처방sep전일오더변경확인.Name = "처방sep전일오더변경확인"
        '
        '처방전일오더변경확인
        '
        Me.처방전일오더변경확인.Text = "처방전일오더변경확인"
        Me.처방전일오더변경확인.Name = "처방전일오더변경확인"
        '
        '처방sep검체채취일자
        '
        Me.처방sep검체채취일자.Name = "처방sep검체채취일자"
        '
        '처방검체채취일자등록
        '
        Me.처방검체채취일자등록.Text = "검체채취일자등록"
        Me.처방검체채취일자등록.Name = "처방검체채취일자등록"
        '
        '처방sep재입원
        '
        Me.처방sep재입원.Name = "처방sep재입원"
        '
        '처방재입원등록
        '
        Me.처방재입원등록.Text = "재입원등록"
        Me.처방재입원등록.Name = "처방재입원등록"
        '
        '처방재입원등록취소
        '
        Me.처방재입원등록취소.Text = "재입원등록취소"
        Me.처방재입원등록취소.Name = "처방재입원등록취소"
        '
        '처방sep처방경과기록에입력
        '
        Me.처방sep처방경과기록에입력.Name = "처방sep처방경과기록에입력"
        '
        '처방경과기록에입력
        '
        Me.처방경과기록에입력.Text = "경과기록에입력"
        Me.처방경과기록에입력.Name = "처방경과기록에입력"
        '
        '처방sepAI
        '
        Me.처방sepAI.Name = "처방sepAI"
        '
        '처방AI상병추천
        '
        Me.처방AI상병추천.Text = "AI상병추천"
        Me.처방AI상병추천.Name = "처방AI상병추천"
        '
        'ctmsALL
        '
        Me.ctmsALL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택, Me.취소, Me.시간수정, Me.미투약사유입력, Me.PRN종료일자변경, Me.tss처방으로전송, Me.전체내역처방으로전송, Me.PRN처방으로전송_간호, Me.전체처방으로전송간호})
        Me.ctmsALL.Size = New System.Drawing.Size(200, 198)
        Me.ctmsALL.Name = "ctmsALL"
        '
        '선택
        '
        Me.선택.Text = "선택"
        Me.선택.Name = "선택"
        '
        '취소
        '
        Me.취소.Text = "취소"
        Me.취소.Name = "취소"
        '
        '시간수정
        '
        Me.시간수정.Text = "시간수정"
        Me.시간수정.Name = "시간수정"
        '
        '미투약사유입력
        '
        Me.미투약사유입력.Text = "미투약사유입력"
        Me.미투약사유입력.Name = "미투약사유입력"
        '
        'PRN종료일자변경
        '
        Me.PRN종료일자변경.Text = "PRN종료일자변경"
        Me.PRN종료일자변경.Name = "PRN종료일자변경"
        '
        'tss처방으로전송
        '
        Me.tss처방으로전송.Name = "tss처방으로전송"
        '
        '전체내역처방으로전송
        '
        Me.전체내역처방으로전송.Text = "전체내역처방으로전송"
        Me.전체내역처방으로전송.Name = "전체내역처방으로전송"
        '
        'PRN처방으로전송_간호
        '
        Me.PRN처방으로전송_간호.Text = "PRN처방으로전송 간호"
        Me.PRN처방으로전송_간호.Name = "PRN처방으로전송_간호"
        '
        '전체처방으로전송간호
        '
        Me.전체처방으로전송간호.Text = "전체처방으로전송간호"
        Me.전체처방으로전송간호.Name = "전체처방으로전송간호"
        '
        'ctms타과오더
        '
        Me.ctms타과오더.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.타과의약품정보조회})
        Me.ctms타과오더.Size = New System.Drawing.Size(200, 22)
        Me.ctms타과오더.Name = "ctms타과오더"
        '
        '타과의약품정보조회
        '
        Me.타과의약품정보조회.Text = "타과의약품정보조회"
        Me.타과의약품정보조회.Name = "타과의약품정보조회"
        '
        'ctms의뢰기관메뉴
        '
        Me.ctms의뢰기관메뉴.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.위탁검사의뢰기관, Me.방사선판독의뢰기관, Me.마취전문의, Me.위탁진료의뢰기관, Me.공동시설의뢰기관, Me.개방병원의뢰기관, Me.ToolStripSeparator1, Me.의뢰기관선택취소})
        Me.ctms의뢰기관메뉴.Size = New System.Drawing.Size(200, 176)
        Me.ctms의뢰기관메뉴.Name = "ctms의뢰기관메뉴"
        '
        '위탁검사의뢰기관
        '
        Me.위탁검사의뢰기관.Text = "위탁검사의뢰기관"
        Me.위탁검사의뢰기관.Name = "위탁검사의뢰기관"
        Me.위탁검사의뢰기관.Tag = "1"
        '
        '방사선판독의뢰기관
        '
        Me.방사선판독의뢰기관.Text = "방사선판독의뢰기관"
        Me.방사선판독의뢰기관.Name = "방사선판독의뢰기관"
        Me.방사선판독의뢰기관.Tag = "4"
        '
        '마취전문의
        '
        Me.마취전문의.Text = "마취전문의"
        Me.마취전문의.Name = "마취전문의"
        Me.마취전문의.Tag = "5"
        '
        '위탁진료의뢰기관
        '
        Me.위탁진료의뢰기관.Text = "위탁진료의뢰기관"
        Me.위탁진료의뢰기관.Name = "위탁진료의뢰기관"
        Me.위탁진료의뢰기관.Tag = "6"
        '
        '공동시설의뢰기관
        '
        Me.공동시설의뢰기관.Text = "공동시설의뢰기관"
        Me.공동시설의뢰기관.Name = "공동시설의뢰기관"
        Me.공동시설의뢰기관.Tag = "2"
        '
        '개방병원의뢰기관
        '
        Me.개방병원의뢰기관.Text = "개방병원의뢰기관"
        Me.개방병원의뢰기관.Name = "개방병원의뢰기관"
        Me.개방병원의뢰기관.Tag = "3"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        '의뢰기관선택취소
        '
        Me.의뢰기관선택취소.Text = "의뢰기관선택취소"
        Me.의뢰기관선택취소.Name = "의뢰기관선택취소"
        Me.의뢰기관선택취소.Tag = "7"
        '
        'ctmsPRN
        '
        Me.ctmsPRN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PRN일자삭제, Me.PRN삭제, Me.PRN코드반복})
        Me.ctmsPRN.Size = New System.Drawing.Size(200, 66)
        Me.ctmsPRN.Name = "ctmsPRN"
        '
        'PRN일자삭제
        '
        Me.PRN일자삭제.Text = "PRN일자삭제"
        Me.PRN일자삭제.Name = "PRN일자삭제"
        '
        'PRN삭제
        '
        Me.PRN삭제.Text = "PRN삭제"
        Me.PRN삭제.Name = "PRN삭제"
        '
        'PRN코드반복
        '
        Me.PRN코드반복.Text = "PRN코드반복"
        Me.PRN코드반복.Name = "PRN코드반복"
        '
        'ctms버발오더
        '
        Me.ctms버발오더.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.버발오더확인, Me.ToolStripSeparator2, Me.버발전체선택, Me.버발전체취소, Me.PRN처방으로전송})
        Me.ctms버발오더.Size = New System.Drawing.Size(200, 110)
        Me.ctms버발오더.Name = "ctms버발오더"
        '
        '버발오더확인
        '
        Me.버발오더확인.Text = "버발오더확인"
        Me.버발오더확인.Name = "버발오더확인"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        '버발전체선택
        '
        Me.버발전체선택.Text = "버발전체선택"
        Me.버발전체선택.Name = "버발전체선택"
        '
        '버발전체취소
        '
        Me.버발전체취소.Text = "버발전체취소"
        Me.버발전체취소.Name = "버발전체취소"
        '
        'PRN처방으로전송
        '
        Me.PRN처방으로전송.Text = "PRN처방으로전송"
        Me.PRN처방으로전송.Name = "PRN처방으로전송"
        '
        'ctms참고사항
        '
        Me.ctms참고사항.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.참고사항등록})
        Me.ctms참고사항.Size = New System.Drawing.Size(200, 22)
        Me.ctms참고사항.Name = "ctms참고사항"
        '
        '참고사항등록
        '
        Me.참고사항등록.Text = "참고사항등록"
        Me.참고사항등록.Name = "참고사항등록"
        For Each sv As FarPoint.Win.Spread.SheetView In Me.PrescriptionSpread.Sheets
            OrderColumnsSet(sv)
        Next
        '
        'frmPrescriptions
        '
        Me.Controls.Add(Me.txtSpread)
        Me.Controls.Add(Me.PrescriptionSpread)
        Me.Controls.Add(Me.pnlTop)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Size = New System.Drawing.Size(900, 600)
        Me.Name = "frmPrescriptions"
        Me.pnlOk.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.sprCb_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_처치및수술, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_검사, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_방사선, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_PRN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_인슐린처방, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_Acting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_한방투약처방, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_한방시술료, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_한방검사료, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_OrderDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_타과오더, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCb_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrescriptionSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>Gives an order sheet the columns the code looks up by name (label and tag).</summary>
    Private Sub OrderColumnsSet(sv As FarPoint.Win.Spread.SheetView)
        Dim names() As String = {"코드", "명칭", "날짜", "종료일자", "약구", "G", "Auto", "용법.", "용법", "액팅시간", "D", "참고사항", "P", "C", "Time1", "항", "구분",  _
            "T1", "T2", "T3", "T4", "T5", "T6", "전산코드", "총", "부서", "일자", "일투", "목", "예", "검", "I/II", "Dup", "oGu", "가감",  _
            "가감코드", "혈1", "혈2", "혈3", "성분코드", "순번", "OrderDay", "OrderChongto", "총투", "1회용량", "최소투여간격", "1일최대사용량", "pG",  _
            "코드.", "DC", "단가", "점수", "금액", "침술", "퇴원약", "pChongto", "pWecode", "위탁일자", "기록1", "의보코드", "반복", "반복방법",  _
            "반복일자", "검체채취일자", "준용명칭", "종류", "유형", "진료실", "Date", "jrAuto", "jyAuto", "Act", "actUser", "actDate", "User",  _
            "mdAuto", "oHaesu", "oYongbup", "사업", "접종차수", "기간", "변경내용", "위탁구분", "위탁코드", "위탁기관", "가루X", "따로포장", "P.", "A",  _
            "Nurse1", "처방일시", "수납금액", "YMA", "야", "mdDup", "mdUser", "첩", "기왕", "공", "응", "docUser", "Order일수", "M",  _
            "전송", "지원", "UserName", "입력일시", "확인코드", "번호", "p항", "p목", "Not", "부부서", "기본일투", "실일투", "빈란", "Pickup",  _
            "Acting", "BS", "예외", "관련코드", "Amp", "퇴장", "공.", "심.", "소.", "노.", "방.", "마.", "산.", "원내", "가산", "감산", "DUR",  _
            "나이", "단위", "참고분류", "참고분류명칭", "장기", "법정", "보훈", "Acting일시", "mcSeq", "Gu", "일투.", "D.", "처방시간", "발행",  _
            "pSimya", "pGonghyu", "pStat", "pGschk", "pExtendcode", "pChamgo", "pGiwang", "pdpGubun", "pdpCode", "pSend",  _
            "oWecode", "oIlto", "oChongto", "oSimya", "oGonghyu", "oStat", "oGschk", "oExtendcode", "oChamgo", "oGiwang",  _
            "odpGubun", "odpCode", "oSend", "Changed", "일", "흉", "최대일투", "수정유저", "수정일시", "docDate", "상한단가", "완화",  _
            "계산식사용여부", "계산식", "규격", "기본용량", "100/100", "진찰", "면허종류", "면허번호", "적용일자", "성형", "계산식(시간체크)", "ER", "응급수가여부",  _
            "증가용량", "오더번호", "DUR교부번호", "향정구분", "의원야간", "신경", "입원총투풀림x", "변경오더", "pNotPulv", "oNotPulv", "JGubun", "pJGubun",  _
            "NPNot", "HemoNot", "14일초과", "공상수가", "간호전송", "재입원", "병원점수당단가사용", "index", "auto", "dup", "jyr", "처방의",  _
            "DC일시", "특정기호", "Time2", "Time3", "Time4", "Time5", "Time6", "Nurse2", "Nurse3", "Nurse4", "Nurse5",  _
            "Nurse6", "C1", "C2", "C3", "C4", "C5", "C6", "간호사1", "간호사2", "간호사3", "간호사4", "간호사5", "간호사6",  _
            "시간1", "시간2", "시간3", "시간4", "시간5", "시간6", "보호구분"}
        sv.ColumnCount = names.Length
        For i As Integer = 0 To names.Length - 1
            sv.Columns(i).Label = names(i)
            sv.Columns(i).Tag = names(i)
        Next
    End Sub

End Class
