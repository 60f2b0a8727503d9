Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspVarSetup.clsVarSetup

Public Class P11DutyToolsTests
    ''' <summary>
    ''' Captured once when the class is first used, as yyyyMMdd. The duty-log tests build their
    ''' header dates from it.
    ''' </summary>
    Private Shared ReadOnly Today As String = Now.ToString("yyyyMMdd")

    ''' <summary>
    ''' Searches the control tree recursively by name. If no control matches, indexing the empty
    ''' array throws.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    ''' <summary>
    ''' Calls a private instance method by name. Event handlers are given Nothing as the sender and
    ''' EventArgs.Empty.
    ''' </summary>
    Private Shared Function Run(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Function
    Private Shared Function Rows(sql As String) As DataTable
        Return My_SELECT(DbConnection, sql, WSREC.DBDir)
    End Function
    ''' <summary>
    ''' Each id gets its own name, "당직의" plus the id, with the same department, jinchal and part.
    ''' </summary>
    Private Shared Function Doctor(id As String) As userRecord
        Return New userRecord With {.ID = id, .Name = "당직의" & id, .Bu = "06", .Jinchal = "01", .Part = "9"}
    End Function

    <Fact>
    Public Sub DutyLog_Save_WritesTheHeaderAndAPatientsTreatment_LogsBoth_AndShowsThemOnReopening()
        ' A patient row is added, so the chart lookup can add the name after the chart number.
        Exec("DELETE FROM wj WHERE wj_chart = 'P11D1'; INSERT INTO wj (wj_chart, wj_suname, wj_sex, wj_birthday) VALUES ('P11D1', '박당직', 'F', '19800101')")
        Dim f As New ComPublic.frm당직일지(Doctor("p11d1"))
        Ctl(Of DevComponents.Editors.DateTimeAdv.DateTimeInput)(f, "dtiEymd").Value = Now.AddDays(1)
        Ctl(Of Control)(f, "txtTki").Text = "야간 응급 1건"
        Dim chart = Ctl(Of cspControls.txtChartH)(f, "txtChart")
        chart.Text = "P11D1"
        ' OnKeyDown with Enter is raised on the chart box through reflection, which runs the
        ' lookup that turns "P11D1" into "P11D1 (박당직)".
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("P11D1 (박당직)", chart.Text)
        Ctl(Of Control)(f, "txtNeyong").Text = "해열제 투여"
        Run(f, "btnSave_Click", Nothing, EventArgs.Empty)

        ' The save writes one onduty header with the notes text. It also writes one ondutylist row
        ' tied by odl_odauto that holds the bare chart number (not the display text) and weibgu
        ' "2", plus one 'A' log row for each of the two.
        Dim od = Rows("SELECT * FROM onduty WHERE od_id = 'p11d1'")
        Assert.Equal(1, od.Rows.Count)
        Assert.Equal("야간 응급 1건", od.Rows(0)("od_tki"))
        Dim odl = Rows($"SELECT * FROM ondutylist WHERE odl_odauto = {od.Rows(0)("od_auto")}")
        Assert.Equal(1, odl.Rows.Count)
        Assert.Equal("P11D1", odl.Rows(0)("odl_chart"))
        Assert.Equal("2", odl.Rows(0)("odl_weibgu"))
        Assert.Equal(1, Rows($"SELECT * FROM ondutylog WHERE od_auto = {od.Rows(0)("od_auto")} AND od_loggubun = 'A'").Rows.Count)
        Assert.Equal(1, Rows($"SELECT * FROM ondutylistlog WHERE odl_auto = {odl.Rows(0)("odl_auto")} AND odl_loggubun = 'A'").Rows.Count)

        ' A new form for the same doctor reloads both the header and the treatment list from the
        ' stored rows.
        Dim again As New ComPublic.frm당직일지(Doctor("p11d1"))
        Assert.Equal("야간 응급 1건", Ctl(Of Control)(again, "txtTki").Text)
        Dim list = Ctl(Of FarPoint.Win.Spread.FpSpread)(again, "sprPList").Sheets(0)
        Assert.Equal(1, list.RowCount)
        Assert.Equal("해열제 투여", list.Cells(0, list.Columns("처치내용").Index).Value)
    End Sub

    <Fact>
    Public Sub DutyLog_UnchangedHeader_IsNotWrittenAgain_AndAnotherDoctorsLogIsReadOnly()
        ' A header for p11d2 is inserted directly for today with a fixed text.
        Exec($"DELETE FROM onduty WHERE od_id IN ('p11d2', 'p11d3'); INSERT INTO onduty (od_id, od_name, od_ymd, od_time, od_eymd, od_etime, od_tki, od_ingye, od_etc1, od_dc) VALUES ('p11d2', '최당직', '{Today}', '1800', '{Now.AddDays(1):yyyyMMdd}', '0800', '특기', '', '01', '0')")
        Dim auto = Rows("SELECT od_auto FROM onduty WHERE od_id = 'p11d2'").Rows(0)(0)
        Dim f As New ComPublic.frm당직일지(Doctor("p11d2"))
        Run(f, "btnSave_Click", Nothing, EventArgs.Empty)
        ' Saving the header as loaded, with nothing changed, writes no ondutylog row.
        Assert.Equal(0, Rows($"SELECT * FROM ondutylog WHERE od_auto = {auto}").Rows.Count)

        Dim other As New ComPublic.frm당직일지(Doctor("p11d3"))
        ' Loading p11d2's log into p11d3's form disables Save but still shows the log's text.
        Run(other, "ListLoad", Date.Today, "p11d2")
        Assert.False(Ctl(Of Control)(other, "btnSave").Enabled)
        Assert.Equal("특기", Ctl(Of Control)(other, "txtTki").Text)
    End Sub

    <Fact>
    Public Sub LogSave_CopiesTheRowAsItIs_AndIgnoresOtherTables()
        Db.Connect()
        Exec("DELETE FROM ondutyto WHERE odto_id = 'p11l1'; INSERT INTO ondutyto (odto_id, odto_name, odto_ymd, odto_ingye, odto_dc) VALUES ('p11l1', '정인계', '20261201', '인계 메모', '0')")
        Dim auto = CLng(Rows("SELECT odto_auto FROM ondutyto WHERE odto_id = 'p11l1'").Rows(0)(0))
        ' LogSave is private and static, so it is called through reflection with a log kind, a
        ' table, a user, the row id as Double and False. Called for ondutyto, it copies the row
        ' into ondutytolog with the user as odto_loguser. Called for member, it adds nothing to
        ' ondutytolog.
        GetType(ComPublic.clsOnDuty).GetMethod("LogSave", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {"D", "ondutyto", "p11l1", CDbl(auto), False})
        GetType(ComPublic.clsOnDuty).GetMethod("LogSave", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {"D", "member", "p11l1", CDbl(auto), False})
        Dim log = Rows($"SELECT * FROM ondutytolog WHERE odto_auto = {auto}")
        Assert.Equal(1, log.Rows.Count)
        Assert.Equal("인계 메모", log.Rows(0)("odto_ingye"))
        Assert.Equal("p11l1", log.Rows(0)("odto_loguser"))
    End Sub

    <Fact>
    Public Sub Handover_ShowsTheDoctorsNotes_TwoRowsANote_AndTheDaysNoteInTheEditor()
        ' There are three notes for the doctor: today's, an old one, and one marked deleted
        ' (odto_dc '1').
        Exec($"DELETE FROM ondutyto WHERE odto_id = 'p11h1'; INSERT INTO ondutyto (odto_id, odto_name, odto_ymd, odto_ingye, odto_dc) VALUES ('p11h1', '한인계', '{Today}', '오늘 인계', '0'), ('p11h1', '한인계', '20200101', '예전 인계', '0'), ('p11h1', '한인계', '20200102', '지운 인계', '1')")
        Dim f As New ComPublic.frm당직인계(Doctor("p11h1"))
        Dim his = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprHis").Sheets(0)
        ' Four rows means the two kept notes with two rows each; the deleted note is not shown.
        ' Row 1 holds the text of the first note, which is today's, and the editor shows today's
        ' note too.
        Assert.Equal(4, his.RowCount)
        Assert.Equal("오늘 인계", his.Cells(1, his.Columns("내용").Index).Value)
        Assert.Equal("오늘 인계", Ctl(Of Control)(f, "txtTo").Text)
    End Sub

    ''' <summary>
    ''' The view records the maps the controller hands to LoadList. SetController does nothing.
    ''' </summary>
    Private Class ListView
        Implements ComPublic.IOndutyListSearch
        Public Property StartDate As Date Implements ComPublic.IOndutyListSearch.StartDate
        Public Property EndDate As Date Implements ComPublic.IOndutyListSearch.EndDate
        Public Maps As List(Of ComPublic.OnDutyMap)
        Public Sub SetController(controller As ComPublic.OndutyListSearchController) Implements ComPublic.IOndutyListSearch.SetController
        End Sub
        Public Sub LoadList(odMapList As List(Of ComPublic.OnDutyMap)) Implements ComPublic.IOndutyListSearch.LoadList
            Maps = odMapList
        End Sub
    End Class

    <Fact>
    Public Sub DutyList_ShowsLastMonthsLogsNewestFirst_WithTheDaysHandoverAndTreatmentsInTimeOrder()
        ' The logs are dated three days ago and yesterday. A 2020 log lies outside the month the
        ' list covers.
        Dim d1 = Now.AddDays(-3).ToString("yyyyMMdd"), d2 = Now.AddDays(-1).ToString("yyyyMMdd")
        ' Notes on d2 are cleared first, so only this handover note from another doctor is joined
        ' to yesterday's log.
        Exec($"DELETE FROM onduty WHERE od_id = 'p11s1'; INSERT INTO onduty (od_id, od_name, od_ymd, od_time, od_eymd, od_etime, od_tki, od_ingye, od_dc) VALUES ('p11s1', '서당직', '{d1}', '1800', '{d1}', '2300', 'a', '', '0'), ('p11s1', '서당직', '{d2}', '1800', '{d2}', '2300', 'b', '', '0'), ('p11s1', '서당직', '20200101', '1800', '20200101', '2300', 'old', '', '0');" &
             $"DELETE FROM ondutyto WHERE odto_ymd = '{d2}'; INSERT INTO ondutyto (odto_id, odto_name, odto_ymd, odto_ingye, odto_dc) VALUES ('p11s2', '인계의', '{d2}', '관찰 요망', '0')")
        Dim a2 = Rows($"SELECT od_auto FROM onduty WHERE od_id = 'p11s1' AND od_ymd = '{d2}'").Rows(0)(0)
        ' Yesterday's log gets treatments at 2200 and 1900 plus one at 2000 marked deleted.
        Exec($"INSERT INTO ondutylist (odl_odauto, odl_chart, odl_ymd, odl_time, odl_text, odl_dc) VALUES ({a2}, 'P11S', '{d2}', '2200', '늦은 처치', '0'), ({a2}, 'P11S', '{d2}', '1900', '이른 처치', '0'), ({a2}, 'P11S', '{d2}', '2000', '지운 처치', '1')")
        Dim v As New ListView
        ' No search call follows, so the constructor itself loads the list into v.Maps.
        Dim c As New ComPublic.OndutyListSearchController(v)
        Dim mine = v.Maps.Where(Function(m) m.Name = "서당직").ToList()
        ' Newest first, d2 then d1, and the 2020 log is absent.
        Assert.Equal({d2, d1}, mine.Select(Function(m) m.Ymd).ToArray())
        Assert.Contains("관찰 요망", mine(0).Insu)
        ' The treatments are ordered by time, 1900 before 2200, and the deleted 2000 entry is
        ' dropped.
        Assert.Equal({"이른 처치", "늦은 처치"}, mine(0).OdLists.Select(Function(l) l.Memo).ToArray())
    End Sub

    <Fact>
    Public Sub UserInput_SavesTheDaysRows_ShowsThemWithTheHeaderLabels_AndAClearedRowIsDeleted()
        ' The input rows for gubun P11U are set up: header 1 holds the column labels 시력 and 안압,
        ' and header 2 holds another row.
        Exec("DELETE FROM input WHERE in_gubun = 'P11U'; INSERT INTO input (in_gubun, in_header, in_var1, in_var2) VALUES ('P11U', '1', '시력', '안압'), ('P11U', '2', '60', '')")
        Dim u As New ComPublic.userInput("P11U")
        ' DataLoad takes the user, chart and day whose rows are shown and saved.
        u.DataLoad(Doctor("p11i1"), "P11I1", "20261210")
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(u, "sprInput").Sheets(0)
        ' A label from header row 1 becomes the column header. var3 has no label, so its column is
        ' hidden.
        Assert.Equal("시력", sv.ColumnHeader.Cells(0, sv.Columns("var1").Index).Value)
        Assert.False(sv.Columns(sv.Columns("var3").Index).Visible)
        sv.Cells(0, sv.Columns("var1").Index).Value = "1.0"
        sv.Cells(0, sv.Columns("var2").Index).Value = "15"
        Assert.True(CBool(Run(u, "Save")))
        Dim saved = Rows("SELECT * FROM input WHERE in_gubun = 'P11U' AND in_chart = 'P11I1' AND in_dc = '0'")
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal("20261210", saved.Rows(0)("in_ymd"))
        ' The first row saved for the day gets in_dup 1 and the day passed to DataLoad.
        Assert.Equal(1, CInt(saved.Rows(0)("in_dup")))

        Dim again As New ComPublic.userInput("P11U")
        again.DataLoad(Doctor("p11i1"), "P11I1", "20261210")
        Dim sv2 = Ctl(Of FarPoint.Win.Spread.FpSpread)(again, "sprInput").Sheets(0)
        Assert.Equal("1.0", sv2.Cells(0, sv2.Columns("var1").Index).Value)
        Dim his = Ctl(Of FarPoint.Win.Spread.FpSpread)(again, "sprHis").Sheets(0)
        ' The history grid shows the saved day as yyyy-MM-dd.
        Assert.Equal("2026-12-10", his.Cells(0, his.Columns("일자").Index).Value)
        sv2.Cells(0, sv2.Columns("var1").Index).Value = ""
        sv2.Cells(0, sv2.Columns("var2").Index).Value = ""
        Run(again, "Save")
        ' Clearing every value of a stored row and saving marks it deleted (in_dc '1') and writes
        ' a 'D' log row, rather than removing it.
        Assert.Equal("1", Rows($"SELECT in_dc FROM input WHERE in_auto = {saved.Rows(0)("in_auto")}").Rows(0)(0))
        Assert.Equal(1, Rows($"SELECT * FROM inputlog WHERE in_auto = {saved.Rows(0)("in_auto")} AND in_loggubun = 'D'").Rows.Count)
    End Sub

    <Fact>
    Public Sub UserInput_ATimeChangedOnAStoredRow_IsSaved()
        Exec("DELETE FROM input WHERE in_gubun = 'P11V'; INSERT INTO input (in_gubun, in_header, in_var1) VALUES ('P11V', '1', '시력')")
        Dim u As New ComPublic.userInput("P11V")
        u.DataLoad(Doctor("p11i2"), "P11I2", "20261211")
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(u, "sprInput").Sheets(0)
        sv.Cells(0, sv.Columns("var1").Index).Value = "0.8"
        ' A time is set before the first save, so the stored row already carries one.
        sv.Cells(0, sv.Columns("시간").Index).Value = "09:00"
        Run(u, "Save")
        Dim again As New ComPublic.userInput("P11V")
        again.DataLoad(Doctor("p11i2"), "P11I2", "20261211")
        Dim sv2 = Ctl(Of FarPoint.Win.Spread.FpSpread)(again, "sprInput").Sheets(0)
        sv2.Cells(0, sv2.Columns("시간").Index).Value = "10:30"
        Run(again, "Save")
        ' A time changed on a stored row is saved without the colon: "10:30" becomes "1030".
        Assert.Equal("1030", Rows("SELECT in_time FROM input WHERE in_gubun = 'P11V' AND in_chart = 'P11I2' AND in_dc = '0'").Rows(0)(0))
    End Sub

    ''' <summary>
    ''' A host carrying only what these screens read: the visit record, the user record, and two
    ''' flags with their defaults.
    ''' </summary>
    Public Class SanhuHost
        Public JR As cspCalculateStructure.clsCalculateStructure.jrRecord
        Public mUsrR As userRecord
        Public JINSU As Boolean = True
        Public Hanbang As Boolean = False
    End Class

    ''' <summary>The sequelae screen lists the chart's visits of the month of the current visit's type and insurance, with their flags.</summary>
    <Fact>
    Public Sub Sanhu_ListsTheMonthsVisitsOfTheSameTypeAndInsurance()
        ' Visits live in the site database, named JinryoDir followed by "01".
        Dim site = WSREC.JinryoDir & "01"
        ' The chart has four visits in November. 11/03 is type 08 with jr_sjhuhyu '9'. 11/10 is
        ' type 08. 11/12 is type 04. 11/13 is type 08 but jr_dc '1'.
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jr202611 LIKE {site}.jr; DELETE FROM {site}.jr202611 WHERE jr_chart = 'P11S1';" &
             $"INSERT INTO {site}.jr202611 (jr_saup, jr_chart, jr_ymd, jr_dd, jr_weibgu, jr_yuhyung, jr_dc, jr_time, jr_sjhuhyu, jr_sjgubun) VALUES " &
             "('01', 'P11S1', '20261103', '03', '2', '08', '0', '0930', '9', '1'), ('01', 'P11S1', '20261110', '10', '2', '08', '0', '1000', '0', '0')," &
             "('01', 'P11S1', '20261112', '12', '2', '04', '0', '1000', '0', '0'), ('01', 'P11S1', '20261113', '13', '2', '08', '1', '1000', '0', '0')")
        Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord With {.Saup = "01", .Chart = "P11S1", .Ymd = "20261110", .Weibgu = "2", .Yuhyung = "08", .Suname = "산재환자"}
        Using f As New ComPublic.frmSanhu With {.Public_Main = New SanhuHost With {.JR = jr}}
            ' FirstSetting copies the patient name from the visit record into txtSuname.
            f.FirstSetting()
            Assert.Equal("산재환자", Ctl(Of Control)(f, "txtSuname").Text)
            f.IljaLoad("20261101", "20261130")
            Dim sh = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprSanHu").Sheets(0)
            ' Only 11/03 and 11/10 remain: the type 04 visit and the one with jr_dc '1' are left
            ' out. Column 0 is True for jr_sjhuhyu '9' and False for '0'.
            Assert.Equal(2, sh.RowCount)
            Assert.Equal("2026-11-03", sh.Cells(0, 2).Value)
            Assert.True(CBool(sh.Cells(0, 0).Value))
            Assert.False(CBool(sh.Cells(1, 0).Value))
        End Using
    End Sub

    ''' <summary>A 산재 category set by the menu on a block of visits is saved with them and shown again on the next load.</summary>
    <Fact>
    Public Sub Sanhu_CategorySetByTheMenu_IsSavedAndShownAgain()
        Dim site = WSREC.JinryoDir & "01"
        ' Two visits, the second already in category '1'.
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jr202611 LIKE {site}.jr; DELETE FROM {site}.jr202611 WHERE jr_chart = 'P27S1';" &
             $"INSERT INTO {site}.jr202611 (jr_saup, jr_chart, jr_ymd, jr_dd, jr_weibgu, jr_yuhyung, jr_dc, jr_time, jr_sjhuhyu, jr_sjgubun) VALUES " &
             "('01', 'P27S1', '20261104', '04', '2', '08', '0', '0930', '0', '0'), ('01', 'P27S1', '20261105', '05', '2', '08', '0', '1000', '0', '1')")
        Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord With {.Saup = "01", .Chart = "P27S1", .Ymd = "20261104", .Weibgu = "2", .Yuhyung = "08"}
        Using f As New ComPublic.frmSanhu With {.Public_Main = New SanhuHost With {.JR = jr}}
            f.IljaLoad("20261101", "20261130")
            Dim sh = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprSanHu").Sheets(0)
            ' Rows 0 and 1 of column 1 are selected, so the menu applies to both.
            sh.AddSelection(0, 1, 2, 1)
            CType(f.GetType().GetProperty("btnGubun_4", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DevComponents.DotNetBar.ButtonItem).RaiseClick()
            ' The save is run under Answering, with Press("OK") given as the answer to the dialog
            ' it shows.
            Answering(Sub() Run(f, "btnSave_Click", Nothing, EventArgs.Empty), Press("OK"))
            ' Both visits are stored as '3', including the one that had '1', so btnGubun_4 writes
            ' 3.
            Assert.Equal({"3", "3"}, My_SELECT(DbConnection, "SELECT jr_sjgubun FROM jr202611 WHERE jr_chart = 'P27S1' ORDER BY jr_ymd", site).Rows.Cast(Of DataRow).Select(Function(r) r(0) & ""))
            f.IljaLoad("20261101", "20261130")
            ' After reloading, the category cell's text begins with the stored 3.
            Assert.StartsWith("3", sh.Cells(1, 1).Value & "")
        End Using
    End Sub

    ''' <summary>Save pressed on the chart-image screen before any picture is opened or picked writes no row.</summary>
    <Fact>
    Public Sub ChartImage_SaveBeforeAnyPictureIsOpened_WritesNoRow()
        ' The chart's rows and any row with an empty chart are both cleared, so the later count
        ' covers either.
        Exec("DELETE FROM ct WHERE ct_chart IN ('', 'P27C2')")
        Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord With {.Saup = "01", .Chart = "P27C2", .Ymd = "20261214", .Jinchal = "01"}
        Using f As New ComPublic.frmJinryoImage With {.Public_Main = New SanhuHost With {.JR = jr, .mUsrR = New userRecord With {.aSelect = "1", .aInsert = "1"}}}
            Run(f, "btnSaveFile_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, Rows("SELECT 1 FROM ct WHERE ct_chart IN ('', 'P27C2')").Rows.Count)
        End Using
    End Sub

    ''' <summary>Visits chosen by their dates and right-clicked take the sequelae flag and the 산재 category the menu sets.</summary>
    <Theory>
    <InlineData("btnHuyu_1", 0, "True")>
    <InlineData("btnGubun_3", 1, "2 정밀진단")>
    Public Sub Sanhu_VisitsChosenByTheirDates_TakeWhatTheMenuSets(item As String, col As Integer, shown As String)
        ' item names the menu button, col the grid column to check, and shown the text both visits
        ' should then show.
        Connect()
        Dim site = WSREC.JinryoDir & "01"
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jr202611 LIKE {site}.jr; DELETE FROM {site}.jr202611 WHERE jr_chart = 'P27S2';" &
             $"INSERT INTO {site}.jr202611 (jr_saup, jr_chart, jr_ymd, jr_dd, jr_weibgu, jr_yuhyung, jr_dc, jr_time, jr_sjhuhyu, jr_sjgubun) VALUES " &
             "('01', 'P27S2', '20261104', '04', '2', '08', '0', '0930', '0', '0'), ('01', 'P27S2', '20261105', '05', '2', '08', '0', '1000', '0', '0')")
        Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord With {.Saup = "01", .Chart = "P27S2", .Ymd = "20261104", .Weibgu = "2", .Yuhyung = "08"}
        Using f As New ComPublic.frmSanhu With {.Public_Main = New SanhuHost With {.JR = jr}}
            f.IljaLoad("20261101", "20261130")
            Dim sh = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprSanHu").Sheets(0)
            ' Rows 0 and 1 of the date column (2) are selected before the right click.
            sh.AddSelection(0, 2, 2, 1)
            ' A right click on row 1, column 2 is raised, as the menu would be opened. With
            ' btnHuyu_1 column 0 becomes True. With btnGubun_3 column 1 becomes "2 정밀진단".
            Run(f, "sprSanHu_CellClick", Nothing, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, 1, 2, 0, 0, MouseButtons.Right, False, False))
            CType(f.GetType().GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DevComponents.DotNetBar.ButtonItem).RaiseClick()
            Assert.Equal({shown, shown}, {sh.Cells(0, col).Value & "", sh.Cells(1, col).Value & ""})
        End Using
    End Sub

    ''' <summary>A picture opened on the chart-image screen is saved in the site's year folder of the chart-image folder (made
    ''' when missing), listed with the day's images and shown again on a double click.</summary>
    <Fact>
    Public Sub ChartImage_OpenedPicture_IsSavedInTheYearFolder_ListedAndShownAgain()
        ' The image folder is deleted first, so the save itself must create the year folder.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "p27chartimg"), pic = IO.Path.Combine(IO.Path.GetTempPath(), "p27.jpg")
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        WSREC.ChartImgDir = dir
        ' The 40×30 red JPEG is the file the open dialog will pick.
        Using b As New Bitmap(40, 30), g = Graphics.FromImage(b)
            g.Clear(Color.Red) : b.Save(pic, Imaging.ImageFormat.Jpeg)
        End Using
        Exec("DELETE FROM ct WHERE ct_chart = 'P27C1'")
        Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord With {.Saup = "01", .Chart = "P27C1", .Ymd = "20261214", .Jinchal = "01"}
        Using f As New ComPublic.frmJinryoImage With {.Public_Main = New SanhuHost With {.JR = jr, .mUsrR = New userRecord With {.aSelect = "1", .aInsert = "1"}}}
            ' The file dialog: the picture's path typed as its file name, then Open.
            Answering(Sub() Run(f, "btnOpenFile_Click", Nothing, EventArgs.Empty),
                      Sub(d)
                          ' The dialog's combo is found by the prompt it shows, the picture's path
                          ' is typed in, and Open is pressed.
                          d.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "불러올 이미지를 설정해주세요.").Text = pic
                          Press("Open")(d)
                      End Sub)
            Run(f, "btnSaveFile_Click", Nothing, EventArgs.Empty)
            ' The stored name is chart + day + a five-digit sequence + the original file name:
            ' "P27C1" + "20261214" + "00001" + "p27.jpg".
            Assert.Equal("P27C12026121400001p27.jpg", Rows("SELECT ct_path FROM ct WHERE ct_chart = 'P27C1' AND ct_ymd = '20261214'").Rows(0)(0))
            ' The folder is the site "01" followed by the year "2026".
            Assert.True(IO.File.Exists(IO.Path.Combine(dir, "012026", "P27C12026121400001p27.jpg")))
            Dim sh = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprImg").Sheets(0)
            ' Two rows, with the opened picture in row 1 at its 40-pixel width.
            Assert.Equal(2, sh.RowCount)
            Assert.Equal(40, CType(sh.Cells(1, 0).Value, Bitmap).Width)
            sh.SetActiveCell(1, 0)
            Run(f, "sprImg_CellDoubleClick", Nothing, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, 1, 0, 0, 0, MouseButtons.Left, False, False))
            Dim shown = CType(Ctl(Of PictureBox)(f, "img_Chart").Image, Bitmap)
            Assert.Equal(New Size(40, 30), shown.Size)
            ' The size and a red channel above 200 at the center show the same picture came back.
            ' The threshold leaves room for JPEG loss.
            Assert.True(shown.GetPixel(20, 15).R > 200)
        End Using
    End Sub

    ''' <summary>The chart screen opened for a stored image's record number shows that image.</summary>
    <Fact>
    Public Sub ChartScreen_OpenedForARecordNumber_ShowsItsImage()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "p27chartimg2")
        WSREC.ChartImgDir = dir
        ' The year folder and file are made ahead, matching the ct_path of the row inserted below.
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "012026"))
        Using b As New Bitmap(40, 30)
            b.Save(IO.Path.Combine(dir, "012026", "P27C32026120100001a.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Exec("DELETE FROM ct WHERE ct_chart = 'P27C3'; INSERT INTO ct (ct_saup, ct_jinchal, ct_chart, ct_yuhyung, ct_ymd, ct_gubun, ct_dup, ct_path, ct_imagefile) " &
             "VALUES ('01', '01', 'P27C3', '', '20261201', 'A', 1, 'P27C32026120100001a.jpg', 'a.jpg')")
        ' The record number is read back and passed as Double to Environment_Setting.
        Dim auto = CDbl(Rows("SELECT ct_auto FROM ct WHERE ct_chart = 'P27C3'").Rows(0)(0))
        Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord With {.Saup = "01", .Chart = "P27C3", .Ymd = "20261214", .Jinchal = "01"}
        Using f As New ComPublic.frmJinryoChart With {.Public_Main = New SanhuHost With {.JR = jr}}
            ' The form is shown before Environment_Setting loads the image.
            f.Show()
            f.Environment_Setting(auto)
            Assert.Equal(New Size(40, 30), Ctl(Of PictureBox)(f, "img_Chart").Image.Size)
        End Using
    End Sub
End Class
