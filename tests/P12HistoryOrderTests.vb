Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports ComPublic.Prescription.Models

''' <summary>
''' The tests seed rows under P12 charts and codes, deleting earlier ones first so that a rerun
''' starts from the same rows.
''' </summary>
Public Class P12HistoryOrderTests
    ''' <summary>What the history panel reads from its host (late-bound).</summary>
    Public Class HistoryHost
        ''' <summary>
        ''' The visit the panel searches history for; its chart, Weibgu and Ymd decide which rows
        ''' are listed.
        ''' </summary>
        Public JR As jrRecord
        ''' <summary>
        ''' A user record with only the ID set.
        ''' </summary>
        Public mUsrR As New cspVarSetup.clsVarSetup.userRecord With {.ID = "p12user"}
        Public Hanbang As Boolean = False
        Public PGNAME As String = "진료실"
        Public Schedule As Date = New Date(2026, 12, 1)
    End Class

    ''' <summary>The host's main screen as the sub-order panel sees it: the codes it hands to the prescription.</summary>
    Public Class OrderHost
        Implements IPublicMain
        ''' <summary>
        ''' Records, in call order, one entry per SprInputX call (code, note and yewe joined by
        ''' spaces) and one per LeaveRowX call ("leave " and the chart). The sub-order test compares
        ''' the whole list.
        ''' </summary>
        Public Got As New List(Of String)
        Public Property JrX As jrRecord Implements IPublicMain.JrX
        Public Property WjX As wjtRecord Implements IPublicMain.WjX
        ''' <summary>
        ''' Read-only properties without an initializer stay Nothing, and ScheduleX stays
        ''' Date.MinValue; only JinchalX has a value.
        ''' </summary>
        Public ReadOnly Property CbSpread As FarPoint.Win.Spread.FpSpread Implements IPublicMain.CbSpread
        Public ReadOnly Property JinchalX As String = "01" Implements IPublicMain.JinchalX
        Public ReadOnly Property ScheduleX As Date Implements IPublicMainSchedule.ScheduleX
        Public ReadOnly Property TxtJungsang As RichTextBox Implements IPublicMain.TxtJungsang
        Public ReadOnly Property SetSelected_Consult답변일시 As Object Implements IPublicMain.SetSelected_Consult답변일시
        ''' <summary>
        ''' Hands back an empty wysRecord whatever code it is given.
        ''' </summary>
        Public Function SprInputX(dto As SprInputDto) As wysRecord Implements IPublicMain.SprInputX
            Got.Add(dto.ysCode & " " & dto.jxChamgo & " " & dto.yewe)
            Return New wysRecord
        End Function
        ''' <summary>
        ''' This method and the Read_ and tab methods below do nothing, so calls to them leave no
        ''' entry in Got.
        ''' </summary>
        Public Sub CbSkX(dto As CBSKDto) Implements IPublicMain.CbSkX
        End Sub
        Public Sub LeaveRowX(jr As jrRecord, NotGaesan As Boolean, ByRef tewonYakTrue As Boolean) Implements IPublicMain.LeaveRowX
            Got.Add("leave " & jr.Chart)
        End Sub
        Public Sub Read_Mc(var As CallVariableModel) Implements IPublicMain.Read_Mc
        End Sub
        Public Sub Read_Code(var As CallVariableModel) Implements IPublicMain.Read_Code
        End Sub
        Public Sub Read_McSk(var As CallVariableModel) Implements IPublicMain.Read_McSk
        End Sub
        Public Sub Read_YakCode(var As CallVariableModel) Implements IPublicMain.Read_YakCode
        End Sub
        Public Sub Read_History(ddR As ddRecord, Optional ByRef Allcancel As Boolean = False, Optional dd As Boolean = False, Optional ByRef AllYes As Boolean = False) Implements IPublicMain.Read_History
        End Sub
        Public Sub SetSelectedTab_당일증상() Implements IPublicMain.SetSelectedTab_당일증상
        End Sub
    End Class

    ''' <summary>
    ''' Unlike the duty tests' Run, this one also finds public methods.
    ''' </summary>
    Private Shared Function Run(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(o, args)
    End Function
    Private Shared Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    ''' <summary>
    ''' Reads each row's displayed Text in the named column. IndexOf on the result gives the row of
    ''' a code, or -1 when the code is absent.
    ''' </summary>
    Private Shared Function Texts(sheet As FarPoint.Win.Spread.SheetView, column As String) As List(Of String)
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, sheet.Columns(column).Index).Text).ToList()
    End Function

    <Fact>
    Public Sub History_ListsEachPastVisitsOrdersAndDiagnoses_UnderItsDate_NewestFirst()
        ' Four rows: the 15th holds a drug (B) and a diagnosis (C), and the 20th a diagnosis. The
        ' 18th holds a B row under dd_weibgu 1, unlike the visit's Weibgu 2, and that row is left
        ' out.
        Exec("DELETE FROM dd WHERE dd_chart = 'P12T1';" &
             "INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_yongbup, dd_gupyeo, dd_seq, dd_mcseq) VALUES " &
             "('01', '2', 'P12T1', '04', '01', '20261115', 1, '1', 'B', 'T0101', '타이레놀정', 3, 3, 9, 'TID', '1', 1, 0)," &
             "('01', '2', 'P12T1', '04', '01', '20261115', 2, '1', 'C', 'J069', '급성 상기도감염', 0, 1, 0, '', '', 2, 0)," &
             "('01', '2', 'P12T1', '04', '01', '20261120', 1, '2', 'C', 'J029', '급성 인두염', 0, 1, 0, '', '', 1, 0)," &
             "('01', '1', 'P12T1', '04', '01', '20261118', 1, '1', 'B', 'W0001', '입원 중 처방', 1, 1, 1, '', '1', 1, 0)")
        Dim f As New ComPublic.frmHistorys With {.Public_Main = New HistoryHost With {
            .JR = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = "P12T1", .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261201"}}}
        ' Environment_Setting and then mSearch are called by hand, because the form is never shown
        ' and no Load event runs.
        f.Environment_Setting()
        f.mSearch()
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprHistory").Sheets(0)
        Dim codes = Texts(sv, "코드"), days = Texts(sv, "일자")
        ' The later visit first; each visit's header, then its diagnoses (C) above its orders (B); the inpatient row stays out.
        Dim rows = Enumerable.Range(0, sv.RowCount).Where(Function(r) codes(r) <> "").Select(Function(r) codes(r) & "@" & days(r)).ToList()
        ' Header rows show 01 , 외래, and diagnosis codes get a dot after three characters, so J069
        ' is shown as J06.9.
        Assert.Equal({"01 , 외래@20261120", "J02.9@20261120", "01 , 외래@20261115", "J06.9@20261115", "T0101@20261115"}, rows)
        Dim t = codes.IndexOf("T0101")
        ' The drug row carries dd_yongbup and dd_chongto as seeded: TID and 9.
        Assert.Equal("TID", sv.Cells(t, sv.Columns("용법").Index).Text)
        Assert.Equal("9", sv.Cells(t, sv.Columns("총투").Index).Text)
        ' The first row's 명칭 starts with the visit date and a slash.
        Assert.StartsWith("2026-11-20/", sv.Cells(0, sv.Columns("명칭").Index).Text)
        ' The date combo lists the two dates of visits under Weibgu 2, newest first, without the
        ' 18th.
        Assert.Equal({"2026-11-20", "2026-11-15"}, Ctl(Of ComboBox)(f, "cmbHisYmd").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub SubOrder_APickedListCode_ReachesTheHostsSprInputX_WithItsNote()
        ' The list row takes its 명칭 from jk_kormyung in hyj for the same ys_code.
        Exec("DELETE FROM hys WHERE ys_code = 'P12X1'; DELETE FROM hyj WHERE ys_code = 'P12X1';" &
             "INSERT INTO hys (ys_code, ys_etc3) VALUES ('P12X1', '00001'); INSERT INTO hyj (ys_code, jk_kormyung) VALUES ('P12X1', '가나다 시술')")
        Dim host As New OrderHost With {.JrX = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = "P12X", .Ymd = "20261201"}}
        Dim f As New ComPublic.frmHsubOrder With {.Public_Main = host}
        f.Environment_Setting() : f.selectCodeList()         ' as its Load does
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprSelectOrder").Sheets(0)
        Dim r = Texts(sv, "코드").IndexOf("P12X1")
        Assert.Equal("가나다 시술", sv.Cells(r, sv.Columns("명칭").Index).Text)
        ' Ticking C and filling 참고사항 marks the row to send, and the note reaches SprInputX as
        ' jxChamgo.
        sv.Cells(r, sv.Columns("C").Index).Value = True
        sv.Cells(r, sv.Columns("참고사항").Index).Value = "좌측"
        Run(f, "btn처방으로_Click", Nothing, EventArgs.Empty)
        ' One SprInputX call with the code, the note and * as yewe, then LeaveRowX for the visit's
        ' chart, in that order.
        Assert.Equal({"P12X1 좌측 *", "leave P12X"}, host.Got)
    End Sub

    <Fact>
    Public Sub OrderSheet_IsBuiltForTheInpatientsDay_GroupedByKind_AndLeavesOtherDaysOut()
        Connect()
        Dim site = WSREC.JinryoDir & "01"
        ' Four order rows: two live ones on the 1st, one on the 1st marked jy_dc 1, and one on the
        ' 2nd.
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jy202612 LIKE {site}.jy; DELETE FROM {site}.jy202612 WHERE jy_chart = 'P12O1';" &
             $"INSERT INTO {site}.jy202612 (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_yongbup, jy_ilto, jy_haesu, jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_gu, jy_tewonyak, jy_dc, jy_dd) VALUES " &
             "('01', '1', 'P12O1', '04', '01', '20261201', 1, 'T0101', '타이레놀정', 'TID', 3, 1, 3, '', '03', '', '', '', '0', '01')," &
             "('01', '1', 'P12O1', '04', '01', '20261201', 2, 'N0501', '생리식염수', '', 1, 1, 1, '천천히', '04', '30', '', '', '0', '01')," &
             "('01', '1', 'P12O1', '04', '01', '20261201', 3, 'T0102', '취소된 약', '', 1, 1, 1, '', '03', '', '', '', '1', '01')," &
             "('01', '1', 'P12O1', '04', '01', '20261202', 1, 'T0103', '다음날 약', '', 1, 1, 1, '', '03', '', '', '', '0', '01')")
        Dim jr As New jrRecord With {.Saup = "01", .Weibgu = "1", .Chart = "P12O1", .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261201"}
        ' Built from the visit, the stay record and an empty patient record.
        Dim p As New ComPublic.DoctorOrderPrint(jr, New ittRecord With {.Saup = "01", .Chart = "P12O1", .Ibymd = "20261125", .Startymd = "20261125", .Yuhyung = "04"}, New wjtRecord)
        ' The sheet's rows as OrderPrintReady builds them before it prints (a printer is a device).
        Dim reJy As New ComPublic.ReJyRepository
        ' OrderDataSave is private. It reads the site's jy202612 through JyRepository and fills
        ' reJy for the given day, which GetModels then returns.
        Run(p, "OrderDataSave", New ComPublic.JyRepository(site, "jy202612"), reJy, "20261201")
        Dim models = reJy.GetModels(jr, "20261201")
        ' Only the two live rows of the 1st come back. The line seeded with jy_hcode 04 and
        ' extension 천천히 comes first with Hcode 14, then the one seeded with 03 with Hcode 13 and
        ' no extension.
        Assert.Equal({"14 생리식염수 천천히", "13 타이레놀정 "}, models.Select(Function(m) $"{m.Hcode} {m.Myung} {m.ExtendCode}").ToArray())
    End Sub

    ''' <summary>A visit of 2026-12-10 (outpatient, room 01) of chart, opened with the history beside the prescription as
    ''' the example host does; the past visit of 2026-12-01 holds a diagnosis, a drug (0310), an injection (0401) and a PT
    ''' order (0601).</summary>
    Private Shared Function HistoryHostOf(chart As String) As (host As ComPublicStart.MainForm, f As ComPublic.frmHistorys)
        ' Holds CREATE TABLE statements for the December monthly tables. They run ahead of the
        ' jr202612 insert, so each table exists before the visit is written.
        Dim site = "CREATE TABLE IF NOT EXISTS jr202612 LIKE jr; CREATE TABLE IF NOT EXISTS jy202612 LIKE jy; CREATE TABLE IF NOT EXISTS ji202612 LIKE ji;" &
                   "CREATE TABLE IF NOT EXISTS sy202612 LIKE sy; CREATE TABLE IF NOT EXISTS ch202612 LIKE ch; CREATE TABLE IF NOT EXISTS jc202612 LIKE jc;"
        ' P12R_ matches the three codes, since _ is a one-character wildcard. Their ys_hmcode
        ' values decide which ones a repeat mode takes, as the repeat test shows.
        Exec("DELETE FROM ys WHERE ys_code LIKE 'P12R_'; DELETE FROM jk WHERE jk_code LIKE 'P12R_';" &
             "INSERT INTO ys (ys_code, ys_hmcode) VALUES ('P12R1', '0310'), ('P12R2', '0401'), ('P12R3', '0601');" &
             "INSERT INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga, jk_ycode) VALUES ('P12R1', '20200101', '반복정', 100, 'Y12R1'), ('P12R2', '20200101', '반복주사', 800, 'Y12R2'), ('P12R3', '20200101', '반복물리', 500, 'Y12R3');" &
             "DELETE FROM member WHERE user_id = 'p12'; INSERT INTO member (user_id, user_name, user_bu, user_jinchal) VALUES ('p12', 'P12', '06', '01');" &
             "DELETE FROM doctor WHERE doctor_code = '01'; INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_saup, doctor_kwamok) VALUES ('01', '김의사', '20000101', '', '01', '01');" &
             $"DELETE FROM dd WHERE dd_chart = '{chart}'; INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_gupyeo, dd_seq, dd_mcseq) VALUES " &
             $"('01', '2', '{chart}', '01', '01', '20261201', 1, '1', 'C', 'P12K', '반복염', 0, 1, 0, '', 1, 0), ('01', '2', '{chart}', '01', '01', '20261201', 2, '1', 'B', 'P12R1', '반복정', 1, 3, 3, '1', 2, 0)," &
             $"('01', '2', '{chart}', '01', '01', '20261201', 3, '1', 'B', 'P12R2', '반복주사', 1, 1, 1, '1', 3, 0), ('01', '2', '{chart}', '01', '01', '20261201', 4, '1', 'B', 'P12R3', '반복물리', 1, 1, 1, '1', 4, 0)")
        ' My_EXECUTE runs in the site database, where the monthly tables are. The visit of the
        ' 10th is the one LoadPatient opens.
        My_EXECUTE(DbConnection, site & $"DELETE FROM jr202612 WHERE jr_chart = '{chart}'; INSERT INTO jr202612 (jr_saup, jr_chart, jr_ymd, jr_weibgu, jr_yuhyung, jr_jinchal, jr_kwamok, jr_suname, jr_dc, jr_dd) VALUES ('01', '{chart}', '20261210', '2', '01', '01', '01', '반복', '0', '10')", WSREC.JinryoDir & "01")
        Dim host As New ComPublicStart.MainForm
        ' LoadPatient takes the user id, the chart and the day. The window returned must hold
        ' exactly one frmHistorys, and Single throws otherwise.
        host.LoadPatient("p12", chart, "20261210")
        Dim win = host.OpenOrderPanelsScreen("frmHistorys")
        Return (host, win.Controls.OfType(Of ComPublic.frmHistorys).Single())
    End Function

    ''' <summary>
    ''' Reads a property, public or not; the form's menus are fetched this way by name.
    ''' </summary>
    Private Shared Function Member(Of T)(o As Object, name As String) As T
        Return CType(o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(o), T)
    End Function

    ''' <summary>A right click on a row of the history, as the user does to open its menu.</summary>
    Private Shared Sub RightClick(f As ComPublic.frmHistorys, row As Integer)
        Dim spr = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprHistory")
        ' Calls the cell-click handler with the grid as sender, the given row, column 2 and the
        ' right button, which is the click that opens the row menus.
        Run(f, "sprHis_CellClick", spr, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, row, 2, 0, 0, MouseButtons.Right, False, False))
    End Sub

    <Fact>
    Public Sub History_RepeatMode3_PutsThePastVisitsDrugAndInjectionOnThePrescription_WithItsDiagnosis()
        ' The diagnosis code is added to sk so it can be looked up when the visit is repeated, and
        ' it is removed again at the end.
        Exec("DELETE FROM sk WHERE sk_code = 'P12K'; INSERT INTO sk (sk_code, sk_ymd, sk_kormyung) VALUES ('P12K', '20200101', '반복염')")
        Dim h = HistoryHostOf("P12R01")
        RightClick(h.f, 0)                                    ' the visit's header row
        Dim menu = Member(Of ContextMenuStrip)(h.f, "ctmsRepeat")
        ' The third item is the mode 3 repeat.
        Assert.Equal("(★3) 내복+주사 반복", menu.Items(2).Text)
        ' PerformClick runs the item although the menu was never shown, and Close leaves no menu
        ' open afterwards.
        menu.Items(2).PerformClick() : menu.Close()
        ' The repeat code waits in the order sheet's 총 column; Enter there reads the visit.
        Dim p = CType(h.host.frmPrescription, ComPublic.frmPrescriptions)
        Dim sv = p.PrescriptionSpread.Sheets("진료내역")
        ' The repeat code placed in row 0 joins *3, the past visit's date and 01.
        Assert.Equal("*32026120101", sv.Cells(0, sv.Columns("코드").Index).Text)
        ' Enter on that row expands it: the drug and the injection fill rows 0 and 1, P12R3 with
        ' 0601 is not taken, and row 2 stays empty.
        Run(p, "KeyDownEvent", New KeyEventArgs(Keys.Enter), False)
        Assert.Equal({"P12R1", "P12R2", ""}, {0, 1, 2}.Select(Function(r) sv.Cells(r, sv.Columns("코드").Index).Text.Trim()).ToArray())
        Dim sk = p.frmSkCodes.SkSpread.Sheets(0)
        ' The diagnosis grid shows the code with a dot, so the dot is removed before comparing.
        Assert.Equal("P12K", Replace(sk.Cells(0, sk.Columns("코드").Index).Text, ".", ""))
        Exec("DELETE FROM sk WHERE sk_code = 'P12K'")           ' other parts search the diagnosis list by name
    End Sub

    <Fact>
    Public Sub History_ColourMark_IsSavedForTheCode_PaintsItsRows_AndShowsAgainOnReopening()
        Exec("DELETE FROM yscolor WHERE yc_code = 'P12R1'")
        Dim h = HistoryHostOf("P12R02")
        ' Row 2 is the drug P12R1, below the header and the diagnosis.
        RightClick(h.f, 2)                                    ' the drug's row
        Dim menu = Member(Of ContextMenuStrip)(h.f, "ctmsColor")
        ' The colour dialog runs modally, so a timer on the UI thread answers it. It waits for a
        ' visible modal form, sets yellow on the ColorDialog held in that form's private owner
        ' field, and closes it.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If d Is Nothing Then Return
                               t.Stop()
                               CType(d.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d), ColorDialog).Color = Color.Yellow
                               d.Close()
                           End Sub
        t.Start()
        ' Clicks 색지정 by its text, which opens the dialog the timer answers.
        menu.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "색지정").PerformClick() : menu.Close()
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(h.f, "sprHistory").Sheets(0)
        ' Only the picked code's row is painted; row 3, the injection, keeps its colour.
        Assert.Equal(Color.Yellow.ToArgb(), sv.Cells(2, 1).BackColor.ToArgb())
        Assert.NotEqual(Color.Yellow.ToArgb(), sv.Cells(3, 1).BackColor.ToArgb())
        ' The code's saved row holds yc_jinchal 00 and yc_color FFFF.
        Assert.Equal("00 FFFF", String.Join(" ", My_SELECT(DbConnection, "SELECT yc_jinchal, yc_color FROM yscolor WHERE yc_code = 'P12R1'", WSREC.DBDir).Rows(0).ItemArray))
        ' A fresh host reseeds the visit but not yscolor, so the yellow comes back from the saved
        ' row.
        Dim again = HistoryHostOf("P12R02")
        Assert.Equal(Color.Yellow.ToArgb(), Ctl(Of FarPoint.Win.Spread.FpSpread)(again.f, "sprHistory").Sheets(0).Cells(2, 1).BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub History_ShowsTheTabletDrawingOfTheVisit_AndTheCaptureTabItsCapturedPicture()
        ' Makes an 8 × 8 PNG of one colour and passes its bytes through CompressByte before they
        ' are stored.
        Dim png = Function(c As Color)
                      Using b As New Bitmap(8, 8), g = Graphics.FromImage(b), ms As New IO.MemoryStream
                          g.Clear(c) : b.Save(ms, Imaging.ImageFormat.Png)
                          Return CompressByte(ms.ToArray())
                      End Using
                  End Function
        ' cap2026 is made with cap's layout when missing, and the chart's tp and ca rows are
        ' reseeded.
        Exec("CREATE TABLE IF NOT EXISTS cap2026 LIKE cap; DELETE FROM tp WHERE tp_chart = 'P12R03'; DELETE FROM ca WHERE ca_chart = 'P12R03'")
        Exec("INSERT INTO tp (tp_chart, tp_ymd, tp_kind) VALUES ('P12R03', '20261201', '1'); INSERT INTO ca (ca_chart, ca_ymd, ca_gubun, ca_etc) VALUES ('P12R03', '20261201', 'A', '흉부')")
        ' The auto numbers just created are taken as each table's largest.
        Dim tp = CInt(My_SELECT(DbConnection, "SELECT MAX(tp_auto) FROM tp", WSREC.DBDir).Rows(0)(0)), ca = CInt(My_SELECT(DbConnection, "SELECT MAX(ca_auto) FROM ca", WSREC.DBDir).Rows(0)(0))
        ' A separate connection with parameters, so the image bytes go in as binary values.
        Using c As New MySql.Data.MySqlClient.MySqlConnection(DbConnection.ConnectionString)
            c.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("DELETE FROM ti WHERE ti_tpauto = @t; INSERT INTO ti (ti_tpauto, ti_image) VALUES (@t, @a); DELETE FROM cap2026 WHERE cap_caauto = @c; INSERT INTO cap2026 (cap_caauto, cap_ymd, cap_no, cap_image) VALUES (@c, '20261201', 7, @b)", c)
            cmd.Parameters.AddWithValue("@t", tp) : cmd.Parameters.AddWithValue("@c", ca)
            cmd.Parameters.AddWithValue("@a", png(Color.Red)) : cmd.Parameters.AddWithValue("@b", png(Color.Blue))
            cmd.ExecuteNonQuery()
        End Using
        Dim h = HistoryHostOf("P12R03")
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(h.f, "sprHistory").Sheets(0)
        Dim name = sv.Columns("명칭").Index
        ' The tablet drawing fills the first rows: a Tablet header and a 경과 row carrying the red
        ' picture.
        Assert.Equal({"Tablet", "경과"}, {sv.Cells(0, 1).Text, sv.Cells(1, 1).Text})
        Assert.Equal(Color.Red.ToArgb(), CType(sv.Cells(1, name).Value, Bitmap).GetPixel(4, 4).ToArgb())
        Ctl(Of ComboBox)(h.f, "cmbHistory").SelectedIndex = 5   ' 캡쳐
        ' In the capture view the header reads Capture, and the row shows its ca_etc and cap_no 7,
        ' zero-padded to 007 in 일투.
        Assert.Equal({"Capture", "흉부", "007"}, {sv.Cells(0, 1).Text, sv.Cells(1, 1).Text, sv.Cells(1, sv.Columns("일투").Index).Text})
        ' Pixel (100, 100) can be read only because the capture is shown larger than the 8 × 8
        ' picture that was stored.
        Assert.Equal(Color.Blue.ToArgb(), CType(sv.Cells(1, name).Value, Bitmap).GetPixel(100, 100).ToArgb())
    End Sub

    ''' <summary>The sub-order panel beside the prescription screen of the Korean-medicine room, as the example host opens it,
    ''' for a visit of 2026-12-10; the cupping method 40312 and the cup code P12B1 are herbal fee codes.</summary>
    Private Shared Function SubOrderHostOf(chart As String) As (host As ComPublicStart.MainForm, f As ComPublic.frmHsubOrder)
        ' Two herbal fee codes with their hmcodes and names: 40312 with 0404 and P12B1 with 0402.
        Exec("DELETE FROM hys WHERE ys_code IN ('40312', 'P12B1'); DELETE FROM hjk WHERE jk_code IN ('40312', 'P12B1');" &
             "INSERT INTO hys (ys_code, ys_hmcode) VALUES ('40312', '0404'), ('P12B1', '0402');" &
             "INSERT INTO hjk (jk_code, jk_ymd, jk_kormyung, jk_bodanga) VALUES ('40312', '20200101', '자락관법-1부위', 3000), ('P12B1', '20200101', '부항컵', 500);" &
             "DELETE FROM member WHERE user_id = 'p12'; INSERT INTO member (user_id, user_name, user_bu, user_jinchal) VALUES ('p12', 'P12', '06', '01')")
        ' The monthly tables are made in the site database before the visit row is written.
        My_EXECUTE(DbConnection, "CREATE TABLE IF NOT EXISTS jr202612 LIKE jr; CREATE TABLE IF NOT EXISTS jy202612 LIKE jy;" &
                   $"DELETE FROM jr202612 WHERE jr_chart = '{chart}'; INSERT INTO jr202612 (jr_saup, jr_chart, jr_ymd, jr_weibgu, jr_yuhyung, jr_jinchal, jr_kwamok, jr_suname, jr_dc, jr_dd) VALUES ('01', '{chart}', '20261210', '2', '01', '01', '01', '한방', '0', '10')", WSREC.JinryoDir & "01")
        Dim host As New ComPublicStart.MainForm
        host.LoadPatient("p12", chart, "20261210")
        Dim win = host.OpenOrderPanelsScreen("frmHsubOrder")
        Return (host, win.Controls.OfType(Of ComPublic.frmHsubOrder).Single())
    End Function

    <Fact>
    Public Sub SubOrder_CuppingWithACupCode_GoesToThePrescriptionAsTwoLines_TheCupsAsTheDailyDose()
        Dim h = SubOrderHostOf("P12H01")
        ' Ticks cupping, enters the cup code and sets the cup count to 2.
        Ctl(Of CheckBox)(h.f, "chkBuhang0").Checked = True
        Ctl(Of Control)(h.f, "txtBuhangCode").Text = "P12B1"
        Ctl(Of NumericUpDown)(h.f, "sebuhangCount").Value = 2
        ' PerformClick on the designer button runs the send path as a user's click does.
        Ctl(Of Button)(h.f, "btn처방으로").PerformClick()
        Dim sv = CType(h.host.frmPrescription, ComPublic.frmPrescriptions).PrescriptionSpread.Sheets("진료내역")
        Dim line = Function(r As Integer) $"{sv.Cells(r, sv.Columns("코드").Index).Text} {sv.Cells(r, sv.Columns("일투").Index).Text}"
        ' Each line is a code and its 일투: the method with 1, and the cup code with the count of 2.
        Assert.Equal({"40312 1", "P12B1 2"}, {line(0), line(1)})
        Assert.False(Ctl(Of CheckBox)(h.f, "chkBuhang0").Checked)     ' the panel is cleared once the orders went
    End Sub

    <Fact>
    Public Sub SubOrder_CuppingCodeDialog_DeleteClearsTheCupCode_AndGivesThePanelBackItsInput()
        ' One saved cupping-code row. The dialog shows its bl_myung and bl_etc1, which the test
        ' reads as "P12B1 2".
        Exec("DELETE FROM baselist WHERE bl_gubun = '한방부항술코드'; INSERT INTO baselist (bl_gubun, bl_code, bl_myung, bl_etc1) VALUES ('한방부항술코드', '자락관법', 'P12B1', '2')")
        Dim h = SubOrderHostOf("P12H02")
        Ctl(Of Control)(h.f, "txtBuhangCode").Text = "P12B1"
        Dim shown = "", clicked = False
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Any modal box other than the code dialog is a question, and it is
                               ' answered Yes.
                               Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not TypeOf x Is ComPublic.frmCuppingCodeSave)
                               If box IsNot Nothing Then box.Controls.OfType(Of Button).First(Function(b) b.Text = "Yes").PerformClick() : Return
                               Dim dlg = Application.OpenForms.OfType(Of ComPublic.frmCuppingCodeSave).FirstOrDefault(Function(x) x.Visible)
                               ' clicked stops later ticks from reading the dialog and deleting a
                               ' second time.
                               If dlg Is Nothing OrElse clicked Then Return
                               clicked = True : shown = Ctl(Of Control)(dlg, "txtJarak").Text & " " & Ctl(Of Control)(dlg, "txtJCup").Text
                               ' BeginInvoke queues the Delete click so it runs after this tick
                               ' handler has returned.
                               dlg.BeginInvoke(New MethodInvoker(AddressOf Ctl(Of Button)(dlg, "btnDelete").PerformClick))   ' after this tick
                           End Sub
        t.Start()
        ' btnCodeSave opens the dialog modally, so this call returns only after the timer's Delete
        ' has closed it; the timer is stopped right after.
        Ctl(Of Button)(h.f, "btnCodeSave").PerformClick()
        t.Stop()
        Assert.Equal("P12B1 2", shown)
        Assert.Equal("", Ctl(Of Control)(h.f, "txtBuhangCode").Text)
        Assert.Equal(0, My_SELECT(DbConnection, "SELECT * FROM baselist WHERE bl_gubun = '한방부항술코드'", WSREC.DBDir).Rows.Count)
        ' The host form is enabled again once the dialog is gone.
        Assert.True(h.f.FindForm().Enabled)
    End Sub

    <Fact>
    Public Sub OrderSheet_PrintsTheDaysOrdersOnTheDefaultPrinter_37LinesUnderATitleTakeTwoPages()
        Connect()
        Dim site = WSREC.JinryoDir & "01"
        ' 37 numbered order rows, T001 to T037, all with jy_hcode 03 on the 3rd.
        Dim lines = String.Join(", ", Enumerable.Range(1, 37).Select(Function(i) $"('01', '1', 'P12O2', '04', '01', '20261203', {i}, 'T{i:000}', '약{i}', '', 1, 1, 1, '', '03', '', '', '', '0', '03')"))
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jy202612 LIKE {site}.jy; DELETE FROM {site}.jy202612 WHERE jy_chart = 'P12O2';" &
             $"INSERT INTO {site}.jy202612 (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_yongbup, jy_ilto, jy_haesu, jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_gu, jy_tewonyak, jy_dc, jy_dd) VALUES {lines}")
        Dim jr As New jrRecord With {.Saup = "01", .Weibgu = "1", .Chart = "P12O2", .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261203"}
        ' Preview False makes OrderPrintReady print straight to the default printer.
        Dim p As New ComPublic.DoctorOrderPrint(jr, New ittRecord With {.Saup = "01", .Chart = "P12O2", .Ibymd = "20261201", .Startymd = "20261201", .Yuhyung = "04"},
                                                New wjtRecord With {.Suname = "인쇄", .Jumin = "8001011234567"}) With {.Preview = False}
        p.OrderPrintReady("20261203")
        ' doR is a private field holding the print's rows and page counts.
        Dim doR = CType(p.GetType().GetField("doR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p), ComPublic.DoctorOrderRecord)
        ' 37 lines plus one title row make 38 rows, one more than a page of 37, so the print takes
        ' two pages.
        Assert.Equal(38, doR.Jys.Count)                               ' the group's title and its 37 lines
        Assert.Equal({2, 2}, {doR.AllPage, doR.Page})                 ' both pages went to the printer
    End Sub

    <Fact>
    Public Sub OrderSheet_73LinesUnderATitleFillTwoFullPages_WithNoBlankThirdPage()
        Connect()
        Dim site = WSREC.JinryoDir & "01"
        ' 73 lines plus the title make 74 = 2 × 37 rows, exactly two full pages, so no empty third
        ' page may be counted.
        Dim lines = String.Join(", ", Enumerable.Range(1, 73).Select(Function(i) $"('01', '1', 'P12O3', '04', '01', '20261203', {i}, 'T{i:000}', '약{i}', '', 1, 1, 1, '', '03', '', '', '', '0', '03')"))
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jy202612 LIKE {site}.jy; DELETE FROM {site}.jy202612 WHERE jy_chart = 'P12O3';" &
             $"INSERT INTO {site}.jy202612 (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_yongbup, jy_ilto, jy_haesu, jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_gu, jy_tewonyak, jy_dc, jy_dd) VALUES {lines}")
        Dim jr As New jrRecord With {.Saup = "01", .Weibgu = "1", .Chart = "P12O3", .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261203"}
        Dim p As New ComPublic.DoctorOrderPrint(jr, New ittRecord With {.Saup = "01", .Chart = "P12O3", .Ibymd = "20261201", .Startymd = "20261201", .Yuhyung = "04"},
                                                New wjtRecord With {.Suname = "인쇄", .Jumin = "8001011234567"}) With {.Preview = False}
        p.OrderPrintReady("20261203")
        Dim doR = CType(p.GetType().GetField("doR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p), ComPublic.DoctorOrderRecord)
        Assert.Equal(74, doR.Jys.Count)                               ' two pages of 37 rows
        Assert.Equal({2, 2}, {doR.AllPage, doR.Page})
    End Sub

    <Fact>
    Public Sub SubOrder_AcupunctureWithoutAnAcupoint_GetsTheCodesMessage_SendsNothing_AndKeepsTheChoice()
        Dim h = SubOrderHostOf("P12H03")
        Dim said As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Polls for a modal box. The acupoint list has no msgbox_text field
                               ' and is closed with nothing picked. A message box has that field,
                               ' so its text is kept and its first button is pressed.
                               Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If box Is Nothing Then Return
                               Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                               If text Is Nothing Then box.Close() : Return       ' the acupoint list: nothing picked
                               said.Add(CStr(text.GetValue(box)))
                               box.Controls.OfType(Of Button).First().PerformClick()
                           End Sub
        t.Start()
        Ctl(Of CheckBox)(h.f, "chk_Ghyul0").Checked = True      ' its acupoint list is closed with none picked
        Ctl(Of Button)(h.f, "btn처방으로").PerformClick()
        t.Stop()
        ' The last message is the one the send shows for an acupuncture tick without an acupoint.
        Assert.Equal("경혈침술에대한 혈자리를 선택하세요.!!", said.Last())
        Dim sv = CType(h.host.frmPrescription, ComPublic.frmPrescriptions).PrescriptionSpread.Sheets("진료내역")
        ' Nothing reached the prescription, and the tick is still set.
        Assert.Equal("", sv.Cells(0, sv.Columns("코드").Index).Text)
        Assert.True(Ctl(Of CheckBox)(h.f, "chk_Ghyul0").Checked)
    End Sub
End Class
