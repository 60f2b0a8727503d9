Imports Xunit
Imports cspModCommon

Public Class P3PatientListTests
    ''' <summary>Diagnoses of December 2026 in the site database: each row is (chart, ymd, weibgu, special code, result, yuhyung).</summary>
    Private Shared Sub JsRows(ParamArray rows As String())
        ' Connect first so DbConnection is open; every row goes to js202612 in the site database,
        ' which is created with js's layout if missing.
        Db.Connect()
        Dim site = WSREC.JinryoDir & "01"
        My_EXECUTE(DbConnection, "CREATE TABLE IF NOT EXISTS js202612 LIKE js", site)
        For Each r In rows
            Dim v = r.Split("|"c)
            ' Each row first deletes any earlier row for the same chart and day, so reruns never
            ' duplicate; "P3S001|20261203|2|V193|1|11" gives chart P3S001, day 20261203, weibgu 2,
            ' code V193, result 1 and yuhyung 11, with js_symd set to that day.
            My_EXECUTE(DbConnection, $"DELETE FROM js202612 WHERE js_chart = '{v(0)}' AND js_ymd = '{v(1)}'; INSERT INTO js202612 (js_jrauto, js_ymd, js_chart, js_weibgu, js_yuhyung, js_jinchal, js_skcode, js_symd, js_result, js_sanghae, js_specialcode) " &
                       $"VALUES ('1', '{v(1)}', '{v(0)}', '{v(2)}', '{v(5)}', '01', 'M5456', '{v(1)}', '{v(4)}', '', '{v(3)}')", site)
        Next
        ' The first test expects V193's row to show the name stored here under 06V193.
        Exec("DELETE FROM doctor WHERE doctor_saup = '01' AND doctor_myung = 'P3'; INSERT INTO doctor (doctor_myung, doctor_saup) VALUES ('P3', '01');" &
             "DELETE FROM br WHERE br_code IN ('06V193', '06V252'); INSERT INTO br (br_code, br_myung) VALUES ('06V193', '산정특례 암'), ('06V252', '산정특례 희귀');")
    End Sub

    ''' <summary>Opens the list for December 2026 with the codes, result and in/out option given, and runs the search.</summary>
    Private Shared Function SpecialList(codes As String, Optional result As Integer = 0, Optional opt As String = "opt전체") As FarPoint.Win.Spread.SheetView
        Dim f As New ComPublic.frmSpecialCodeList
        ' The range covers every day of December 2026.
        f.dtpSYmd.Value = #12/1/2026# : f.dtpEYmd.Value = #12/31/2026#
        ' Codes are typed as one string; the second test gives them both with and without a space
        ' after the comma.
        f.Controls.Find("dtxtSpecial", True)(0).Text = codes
        ' Index 0 keeps every result; in the second test index 5 leaves only P3S013, the one row
        ' with result 9.
        CType(f.Controls.Find("cmbGyul", True)(0), ComboBox).SelectedIndex = result
        CType(f.Controls.Find(opt, True)(0), RadioButton).Checked = True
        ' The form is shown first because PerformClick raises Click only for a button that can be
        ' selected, which needs the form visible.
        f.Show()
        CType(f.Controls.Find("btnStart", True)(0), Button).PerformClick()
        Return CType(f.Controls.Find("sprList", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    Private Shared Function Charts(s As FarPoint.Win.Spread.SheetView, prefix As String) As String
        ' Chart numbers are joined in grid order and kept only when they start with the prefix, so
        ' rows left by other tests in the same month do not change the string; keeping the grid
        ' order is what lets "P3S002,P3S001" check newest-first.
        Return String.Join(",", Enumerable.Range(0, s.RowCount).Select(Function(i) s.Cells(i, s.Columns("차트번호").Index).Value & "").Where(Function(c) c.StartsWith(prefix)))
    End Function

    <Fact>
    Public Sub SpecialCodeList_ListsThePatientsOfTheCode_NewestFirst_WithTheCodesName()
        ' P3S002 (20 Dec) is newer than P3S001 (3 Dec); P3S003 has V252 and must be left out.
        JsRows("P3S001|20261203|2|V193|1|11", "P3S002|20261220|1|V193|1|11", "P3S003|20261210|2|V252|1|11")
        Dim s = SpecialList("V193")
        Assert.Equal("P3S002,P3S001", Charts(s, "P3S00"))
        Dim r = Enumerable.Range(0, s.RowCount).First(Function(i) s.Cells(i, s.Columns("차트번호").Index).Value & "" = "P3S002")
        ' P3S002 was inserted with weibgu 1, which the list shows as 입원.
        Assert.Equal("입원", s.Cells(r, s.Columns("외/입").Index).Value & "")
        Assert.Equal("산정특례 암", s.Cells(r, s.Columns("특정기호명칭").Index).Value & "")
    End Sub

    <Fact>
    Public Sub SpecialCodeList_FiltersByOutpatientOption_AndByResult_AndTakesSeveralCodes()
        JsRows("P3S011|20261204|2|V193|1|11", "P3S012|20261205|1|V193|1|11", "P3S013|20261206|2|V252|9|11")
        ' With the 외래 option, P3S012 (weibgu 1) drops out, and the two weibgu 2 rows come newest
        ' first: P3S013 on 6 Dec, then P3S011 on 4 Dec.
        Assert.Equal("P3S013,P3S011", Charts(SpecialList("V193, V252", 0, "opt외래"), "P3S01"))
        Assert.Equal("P3S013", Charts(SpecialList("V193,V252", 5), "P3S01"))
    End Sub

    ''' <summary>The day's registrations (chart|yuhyung|boryu) of room 01, the room's doctor and the signed-in user.</summary>
    Private Shared Sub JdRows(ymd As String, ParamArray rows As String())
        ' Each call resets user p3 in room 01 and doctor 01, and deletes all of the day's jd rows,
        ' so a list holds only the rows passed in.
        Exec("DELETE FROM member WHERE user_id = 'p3'; INSERT INTO member (user_id, user_name, user_bu, user_jinchal) VALUES ('p3', 'P3', '1', '01');" &
             "DELETE FROM doctor WHERE doctor_code = '01'; INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_saup, doctor_kwamok) VALUES ('01', '김의사', '20000101', '', '01', '01');" &
             $"DELETE FROM jd WHERE jd_ymd = '{ymd}';")
        For Each r In rows
            Dim v = r.Split("|"c)
            ' "P3J003|11|1" gives chart P3J003, yuhyung 11 and boryu 1; every row is named 환자 plus
            ' its chart, timed at 0900 that day, and has jd_check 0.
            Exec($"INSERT INTO jd (jd_ymd, jd_saup, jd_chart, jd_suname, jd_yuhyung, jd_jinchal, jd_time, jd_boryu, jd_check) VALUES ('{ymd}', '01', '{v(0)}', '환자{v(0)}', '{v(1)}', '01', '{ymd}0900', '{v(2)}', '0')")
        Next
    End Sub

    ''' <summary>The patient list as the host opens it on its doctor-room page (or another page) for the day and chart,
    ''' shown (which runs its search).</summary>
    Private Shared Function PatientList(ymd As String, ByRef host As ComPublicStart.MainForm, Optional page As String = "진료실", Optional chart As String = "") As ComPublic.JdIbForm
        ' The host is passed ByRef so the caller can read host.JR after a double-click.
        host = New ComPublicStart.MainForm
        host.LoadPatient("p3", chart, ymd)
        Dim f = ComPublicStart.Program.Docked(host.PatientList(page))
        f.Show()
        ' Docked returns a container whose first child is the list form.
        Return CType(f.Controls(0), ComPublic.JdIbForm)
    End Function

    Private Shared Function Sheet(l As ComPublic.JdIbForm) As FarPoint.Win.Spread.SheetView
        ' ActiveSheet is read on each call, so after SelectTab it gives that tab's rows.
        Return CType(l.Controls.Find("sprList", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet
    End Function

    Private Shared Function TabText(l As ComPublic.JdIbForm, i As Integer) As String
        Return CType(l.Tab_Main.Tabs(i), DevComponents.DotNetBar.TabItem).Text
    End Function

    Private Shared Function ListCharts(l As ComPublic.JdIbForm) As String
        Dim s = Sheet(l)
        ' No filter is applied here, so exact comparisons rely on JdRows and Admissions having
        ' cleared the day's rows first.
        Return String.Join(",", Enumerable.Range(0, s.RowCount).Select(Function(i) s.Cells(i, s.Columns("차트번호").Index).Value & ""))
    End Function

    Private Shared Function ReadOne(sql As String) As String
        Db.Connect()
        ' This reads the main DBDir database, not the site one, and gives "" when there is no row.
        Dim dt = My_SELECT(DbConnection, sql, WSREC.DBDir)
        Return If(dt.Rows.Count = 0, "", dt.Rows(0)(0) & "")
    End Function

    ''' <summary>Admissions to room 01 (chart|admitted|discharged|ch_gubun) with their ward, and the day's inpatient visits
    ''' in the site database with their pickup and acting marks (chart|jr_etc3|jr_etc4).</summary>
    Private Shared Sub Admissions(ymd As String, admitted As String(), Optional visits As String() = Nothing)
        ' With no rows, JdRows only resets the user and doctor and empties the day's
        ' registrations.
        JdRows(ymd)
        ' The visit table is named from the day's month: 20290420 gives jr202904.
        Dim site = WSREC.JinryoDir & "01", jr = "jr" & Left(ymd, 6)
        My_EXECUTE(DbConnection, $"CREATE TABLE IF NOT EXISTS {jr} LIKE jr; DELETE FROM {jr} WHERE jr_ymd = '{ymd}'", site)
        For Each a In admitted
            Dim v = a.Split("|"c)
            ' "P3K012|20290501|20290512|2" gives chart, admission day, discharge day and ch_gubun;
            ' it_gubun is 1 while the discharge day is empty and 2 otherwise, and the ich row
            ' takes it_auto through a SELECT, so it links to the it row just inserted.
            Exec($"DELETE FROM it WHERE it_chart = '{v(0)}'; DELETE FROM ich WHERE ch_chart = '{v(0)}'; DELETE FROM bsh WHERE bsh_chart = '{v(0)}';" &
                 $"INSERT INTO it (it_chart, it_ibymd, it_teymd, it_suname, it_birthday, it_gubun) VALUES ('{v(0)}', '{v(1)}', '{v(2)}', '환자{v(0)}', '19600101', '{If(v(2) = "", "1", "2")}');" &
                 "INSERT INTO ich (ch_chart, ch_itauto, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_ibymd, ch_kwamok, ch_gubun) " &
                 $"SELECT it_chart, it_auto, '01', '11', it_ibymd, it_teymd, '0', it_ibymd, '01', '{v(3)}' FROM it WHERE it_chart = '{v(0)}';" &
                 $"INSERT INTO bsh (bsh_bscode, bsh_chart, bsh_ibymd, bsh_ymd, bsh_jinchal) VALUES ('101', '{v(0)}', '{v(1)}', '{v(1)}', '01')")
        Next
        ' If(visits, {}) lets a caller leave visits out.
        For Each x In If(visits, {})
            Dim v = x.Split("|"c)
            ' "P3K002|2|1" stores jr_etc3 2 and jr_etc4 1 on an inpatient (weibgu 1) visit of the
            ' day.
            My_EXECUTE(DbConnection, $"INSERT INTO {jr} (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_dc, jr_etc3, jr_etc4) VALUES ('01', '1', '{v(0)}', '11', '01', '{ymd}', '0', '{v(1)}', '{v(2)}')", site)
        Next
    End Sub

    Private Shared Sub SelectTab(l As ComPublic.JdIbForm, i As Integer)
        l.Tab_Main.SelectedTab = CType(l.Tab_Main.Tabs(i), DevComponents.DotNetBar.TabItem)
    End Sub

    <Fact>
    Public Sub WardList_PickupActingAndEndTabs_TakeTheDaysVisitsByTheirMarks_AndTheListMarksThem()
        ' The three visits carry marks 1|0, 2|1 and 2|2 on jr_etc3|jr_etc4.
        Admissions("20290420", {"P3K001|20290401||", "P3K002|20290402||", "P3K003|20290403||"}, {"P3K001|1|0", "P3K002|2|1", "P3K003|2|2"})
        Dim host As ComPublicStart.MainForm = Nothing, setup = WSREC.Setup153
        ' Both the Setup153 value and the SETUP153 variable are put back in Finally, so tests that
        ' follow do not run with this setting.
        Environment.SetEnvironmentVariable("SETUP153", "Y")
        Try
            Dim l = PatientList("20290420", host, "병동등록")
            Assert.Equal("Pickup (1)|Acting (2)|End (1)", String.Join("|", TabText(l, 2), TabText(l, 3), TabText(l, 4)))
            SelectTab(l, 3)
            ' The Acting tab is expected to hold P3K001 and P3K002; they are sorted before
            ' comparing because the grid order is not fixed, and the End tab holds only P3K003,
            ' whose jr_etc4 is 2.
            Assert.Equal("P3K001,P3K002", String.Join(",", ListCharts(l).Split(","c).OrderBy(Function(c) c)))
            SelectTab(l, 4)
            Assert.Equal("P3K003", ListCharts(l))
            SelectTab(l, 0)
            ' Back on tab 0, P3K002's row is found by its place in the chart list, and its P and A
            ' cells carry the marks' colours.
            Dim s = Sheet(l), r = ListCharts(l).Split(","c).ToList().IndexOf("P3K002")
            Assert.Equal(Color.FromArgb(255, 128, 128).ToArgb(), s.Cells(r, s.Columns("P").Index).BackColor.ToArgb())
            Assert.Equal(Color.FromArgb(253, 191, 130).ToArgb(), s.Cells(r, s.Columns("A").Index).BackColor.ToArgb())
        Finally
            Environment.SetEnvironmentVariable("SETUP153", Nothing) : WSREC.Setup153 = setup
        End Try
    End Sub

    <Fact>
    Public Sub WardList_ShowsEachPatientsAge()
        Admissions("20290525", {"H25W01|20290501||", "H25W02|20290502||"})
        ' On 20290525, the birthday 19600101 gives 69, and 19900601 gives 38, because 2029 - 1990
        ' = 39 less one for the June birthday not yet reached; the cell is trimmed before
        ' comparing.
        Exec("UPDATE it SET it_birthday = '19900601' WHERE it_chart = 'H25W02'")
        Dim host As ComPublicStart.MainForm = Nothing
        Dim l = PatientList("20290525", host, "병동등록")
        Dim s = Sheet(l), charts = ListCharts(l).Split(","c).ToList()
        Assert.Equal({"69세", "38세"}, {"H25W01", "H25W02"}.Select(Function(c) Trim(s.Cells(charts.IndexOf(c), s.Columns("나이").Index).Value & "")))
    End Sub

    ''' <summary>The ward's pickups over a range of days whose months have no visit table yet count nought.</summary>
    <Fact>
    Public Sub WardList_PickupsOverDaysWithoutAVisitTable_AreNone()
        JdRows("20310105")
        ' The repository is built directly, with no form, for user p3 on 20310105; nothing here
        ' creates jr203101, so every day up to 20310107 falls in a month with no visit table.
        Dim repo As New ComPublic.JdIbRepository(New cspVarSetup.clsVarSetup.userRecord With {.ID = "p3"}, "20310105", "01", False, "병동등록")
        Assert.Equal(0, repo.GetCountOfPickupRange("jr", "20310107"))
    End Sub

    <Fact>
    Public Sub InpatientRoom_DoneTabCountsTheMonthsDischargesByKind_AndTheWaitingTabListsTheDaysAdmissionWaits()
        ' P3K011 is admitted with one visit, P3K012 and P3K014 are discharged in May with ch_gubun
        ' 2, P3K013 with ch_gubun 1, and P3K018 is admitted on the day itself.
        Admissions("20290515", {"P3K011|20290510||", "P3K012|20290501|20290512|2", "P3K013|20290502|20290513|1", "P3K014|20290503|20290514|2", "P3K018|20290515||"}, {"P3K011|0|0"})
        ' P3K015 and P3K016 wait with jsd_chk 0, P3K017 has jsd_chk 1, and P3K018 has jsd_chk 0
        ' but is already admitted that day; the waiting tab is expected to list only the first
        ' two.
        Exec("DELETE FROM jsd WHERE jsd_ymd = '20290515';" &
             "INSERT INTO jsd (jsd_chart, jsd_saup, jsd_ymd, jsd_time, jsd_yuhyung, jsd_jinchal, jsd_suname, jsd_gubun, jsd_chk) VALUES " &
             "('P3K015', '01', '20290515', '1000', '11', '01', '대기', '1', '0'), ('P3K016', '01', '20290515', '1100', '11', '01', '대기', '1', '0'), ('P3K017', '01', '20290515', '1200', '11', '01', '취소', '1', '1'), " &
             "('P3K018', '01', '20290515', '0900', '11', '01', '입원함', '1', '0')")
        Dim host As ComPublicStart.MainForm = Nothing
        Dim l = PatientList("20290515", host, chart:="P3K011")
        ' The counts match the month's discharges: one with ch_gubun 1 and two with ch_gubun 2.
        Assert.Equal("완료(분리-1,퇴원-2)", TabText(l, 2))
        Assert.Equal("입원대기(2)", TabText(l, 9))
        SelectTab(l, 9)
        Assert.Equal("P3K015,P3K016", ListCharts(l))
        SelectTab(l, 2)
        Assert.Equal("P3K012,P3K013,P3K014", String.Join(",", ListCharts(l).Split(","c).Where(Function(c) c.StartsWith("P3K01")).OrderBy(Function(c) c)))
    End Sub

    <Fact>
    Public Sub PatientList_WaitingTab_ShowsTheDaysRegistrations_CountingWaitingAndOnHold()
        ' P3J001 and P3J002 count as waiting whatever their yuhyung (11 or 21), and P3J003, with
        ' boryu 1, counts as on hold.
        JdRows("20270111", "P3J001|11|", "P3J002|21|", "P3J003|11|1")
        Dim host As ComPublicStart.MainForm = Nothing
        Dim l = PatientList("20270111", host)
        Assert.Equal("진료(대기-2,보류-1)", TabText(l, 0))
        Assert.Equal("P3J001,P3J002,P3J003", ListCharts(l))
    End Sub

    <Fact>
    Public Sub PatientList_DoubleClickingARow_HandsThePatientToTheHost()
        JdRows("20270112", "P3J011|11|", "P3J012|11|")
        Dim host As ComPublicStart.MainForm = Nothing
        Dim l = PatientList("20270112", host)
        ' The spread wraps a DataGridView; its protected OnCellMouseDoubleClick is invoked through
        ' reflection with a two-click left button on column 1 of P3J012's row.
        Dim grid = l.Controls.Find("sprList", True)(0).Controls.OfType(Of DataGridView)().First()
        Dim row = ListCharts(l).Split(","c).ToList().IndexOf("P3J012")
        GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellMouseEventArgs(1, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))})
        Assert.Equal("P3J012", host.JR.Chart)
        Assert.Equal("20270112", host.JR.Ymd)
    End Sub

    ''' <summary>Two visits of the day, each with its line, 조제 note and diagnosis; the doctor room open for the first, the second
    ''' picked through the host's JrSet (as the list's double-click calls it): the room shows the second's, and a save writes
    ''' under the second only.</summary>
    <Fact>
    Public Sub DoctorRoom_AnotherPatientPicked_ShowsThatVisit_AndSavesUnderIt()
        ' P3V002 is saved first, then P3V001, each with its own drug code and 조제 note.
        For Each v In {("P3V002", "T1B", "B 조제"), ("P3V001", "T1A", "A 조제")}
            Dim h = P1PrescriptionTests.Open(v.Item1, "20261216")
            h.txt_Joje.Text = v.Item3 : h.YakCodeString = v.Item2 : h.Read_YakCode() : h.saveClicked()
        Next
        Dim host = P1PrescriptionTests.Reopen("P3V001", "20261216")
        ' Each visit gets one diagnosis linked by jr_auto: A010 for P3V001 and J00 for P3V002.
        P1PrescriptionTests.Site("DELETE FROM js202612 WHERE js_chart LIKE 'P3V00%'; INSERT INTO js202612 (js_jrauto, js_saup, js_ymd, js_chart, js_weibgu, js_yuhyung, js_jinchal, js_skcode, js_symd) " &
                                 "SELECT jr_auto, '01', jr_ymd, jr_chart, '2', '01', '01', IF(jr_chart = 'P3V001', 'A010', 'J00'), jr_ymd FROM jr202612 WHERE jr_chart LIKE 'P3V00%'")
        ' The sd rows are cleared so the last check sees only what the final save writes.
        Exec("DELETE FROM sd WHERE sd_chart LIKE 'P3V00%'")
        host.JrSet("P3V002", "01", "01", "20261216")
        Dim sk = CType(host.frmSkcodes, ComPublic.frmSkCodes).SkSpread.Sheets(0)
        ' After switching, the first line shows T1B, the second line is empty, the diagnosis is
        ' J00 and the note is "B 조제".
        Assert.Equal({"T1B", "", "J00", "B 조제"}, {P1PrescriptionTests.Cell(host, 0, "코드"), P1PrescriptionTests.Cell(host, 1, "코드"), sk.Cells(0, sk.Columns("코드").Index).Value & "", host.txt_Joje.Text})
        host.YakCodeString = "T1A" : host.Read_YakCode() : host.saveClicked()
        ' Ordered by chart and jy_auto, P3V001 keeps only T1A and the new T1A follows T1B under
        ' P3V002; each visit keeps its own diagnosis and note, and only P3V002 gets an sd row.
        Assert.Equal("P3V001,T1A|P3V002,T1B|P3V002,T1A", P1PrescriptionTests.Rows("SELECT jy_chart, jy_yscode FROM jy202612 WHERE jy_chart LIKE 'P3V00%' ORDER BY jy_chart, jy_auto"))
        Assert.Equal("P3V001,A010,A 조제|P3V002,J00,B 조제", P1PrescriptionTests.Rows("SELECT js_chart, js_skcode, jc_chamgo FROM js202612 JOIN jc202612 ON jc_chart = js_chart WHERE js_chart LIKE 'P3V00%' ORDER BY js_chart"))
        Assert.Equal("P3V002", ReadOne("SELECT GROUP_CONCAT(sd_chart) FROM sd WHERE sd_chart LIKE 'P3V00%'"))
    End Sub

    <Fact>
    Public Sub PatientList_CancellingARegistration_TakesItOffTheWaitingList()
        JdRows("20270113", "P3J021|11|", "P3J022|11|")
        Dim host As ComPublicStart.MainForm = Nothing
        Dim l = PatientList("20270113", host)
        ' The last argument of JdDelete ends up in jd_check, as the read of 4 below shows; mSearch
        ' has to run again before the list and the tab counts change.
        l.JdDelete("01", "P3J021", "11", "01", "20270113", 4)
        l.mSearch()
        Assert.Equal("P3J022", ListCharts(l))
        Assert.Equal("진료(대기-1,보류-0)", TabText(l, 0))
        Assert.Equal("4", ReadOne("SELECT jd_check FROM jd WHERE jd_chart = 'P3J021'"))
    End Sub

    <Fact>
    Public Sub PatientList_TabsAfterTheDoneTab_CountTheirRequests_EvenBeforeTheMonthsFirstVisit()
        JdRows("20270214", "P3J031|11|")
        ' jr202702 is dropped so the month has no visit table yet; of the two gd03 rows, only
        ' P3J031 has gd_dc 0, matching the expected 검사실(1).
        Exec("DROP TABLE IF EXISTS jr202702; DELETE FROM gd03 WHERE gd_chart LIKE 'P3J03%';" &
             "INSERT INTO gd03 (gd_chart, gd_weibgu, gd_ymd, gd_jinchal, gd_dc) VALUES ('P3J031', '2', '20270214', '01', '0'), ('P3J032', '2', '20270214', '01', '1')")
        Dim host As ComPublicStart.MainForm = Nothing
        Dim l = PatientList("20270214", host)
        Assert.Equal("완료(0)", TabText(l, 2))
        Assert.Equal("검사실(1)", TabText(l, 4))
        Assert.Equal("방사선실(0)", TabText(l, 5))
    End Sub
End Class
