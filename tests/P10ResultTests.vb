Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread

''' <summary>Support-department results of one patient (frmJiwonResult) and of a ward or day (frmJiwonResultList).</summary>
Public Class P10ResultTests
    ''' <summary>What the results screen reads from the host's main window.</summary>
    Public Class Host
        ''' <summary>
        ''' Only this file's helpers fill these fields: Open sets JR to the visit keys that Lab
        ''' writes and WJ to the name and resident number. It stays Nothing. frmChamgo stays Nothing
        ''' until the HbA1c test puts a consultation form there. List leaves every field at its
        ''' default.
        ''' </summary>
        Public JR As jrRecord
        Public WJ As wjtRecord
        Public It As ittRecord
        Public Hanbang As Boolean = False
        Public frmChamgo As ComPublic.frmConsultation
    End Class

    ''' <summary>
    ''' Every order row and every screen date uses this single day, and its year and month (202611)
    ''' pick the month tables ch202611 and la202611 that the SQL creates.
    ''' </summary>
    Private Const Ymd As String = "20261110"

    ''' <summary>A lab order of chart (8 characters) on 2026-11-10: one item code with its values "sub=value" (ranges in kgs).</summary>
    Private Shared Sub Lab(chart As String, sex As String, nai As String, code As String, ParamArray values As String())
        ' One batch creates the month tables as copies of ch and la when they are missing. It
        ' inserts the gd03 order (ward 301), keeps its id in @g, inserts one ch item tied to @g,
        ' and keeps that id in @c. Each "sub=value" then becomes one la row, with the part before
        ' '=' as both code and name, the part after as the value, and la_dup counting 0, 1, 2. For
        ' example, "HB=12.5" gives la_subcode 'HB' and la_values '12.5'. With no values, only the
        ' order and its item are written.
        Exec("CREATE TABLE IF NOT EXISTS ch202611 LIKE ch; CREATE TABLE IF NOT EXISTS la202611 LIKE la;" &
             $"INSERT INTO gd03 (gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_sebugubun, gd_sex, gd_nai, gd_suname, gd_bscode) VALUES ('01', '2', '{chart}', '04', '01', '{Ymd}', '03', '1', '{sex}', '{nai}', '환자', '301');" &
             "SET @g = LAST_INSERT_ID();" &
             $"INSERT INTO ch202611 (ch_saup, ch_weibgu, ch_chart, ch_yuhyung, ch_jinchal, ch_ymd, ch_gubun, ch_sebugubun, ch_gdauto, ch_yscode, ch_myung, ch_mcodegubun, ch_chk) VALUES ('01', '2', '{chart}', '04', '01', '{Ymd}', '03', '1', @g, '{code}', '검사', 'J', '1');" &
             "SET @c = LAST_INSERT_ID();" &
             String.Join("", values.Select(Function(v, i) $"INSERT INTO la202611 (la_chauto, la_gdauto, la_key, la_yscode, la_subcode, la_submyung, la_values, la_jungsang, la_chk, la_opdate, la_dup) VALUES (@c, @g, '01-2-{chart}-04-01-{Ymd}', '{code}', '{v.Split("="c)(0)}', '{v.Split("="c)(0)}', '{v.Split("="c)(1)}', '범위', '1', '{Ymd}0900', {i});")))
    End Sub

    ''' <summary>The screen made and loaded as the host makes it for the patient's visit (kind: 03 lab, 05 radiology, 09 readings).</summary>
    Private Shared Function Open(chart As String, kind As String) As ComPublic.frmJiwonResult
        Connect()
        ' The doctor row is replaced rather than added so repeated runs keep exactly one doctor
        ' '01'. The readings test expects this doctor's name on the saved reading.
        Exec("DELETE FROM doctor WHERE doctor_code = '01'; INSERT INTO doctor (doctor_code, doctor_myung, doctor_name, doctor_meonheo, doctor_kwamok, doctor_ymd, doctor_jungji, doctor_saup) VALUES ('01', '내과', '김의사', '12345', '01', '20200101', '', '01')")
        ' These keys (saup 01, weibgu 2, yuhyung 04, jinchal 01, the fixed day) match the ones Lab
        ' puts in gd03, ch and la_key, so the screen finds the rows just written.
        Dim host As New Host With {.JR = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = chart, .Yuhyung = "04", .Jinchal = "01", .Ymd = Ymd},
                                   .WJ = New wjtRecord With {.Suname = "환자", .Jumin = "800101-1234567"}}
        Dim f As New ComPublic.frmJiwonResult With {.Public_Main = host, .CurrentUser = New cspVarSetup.clsVarSetup.userRecord With {.ID = "u1", .aSelect = "1"}}
        ' The header boxes the host would fill are set by hand before loading.
        f.txt_Chart.Text = chart : f.txt_SuName.Text = "환자" : f.txt_Jumin.Text = "800101-1234567" : f.txt_age.Text = "46"
        f.dt_STymd.Value = New Date(2026, 11, 10)
        f.Show()
        ' kind picks the result type: 03 lab, 05 radiology, 09 readings. The blood test passes ""
        ' and still gets its grid and date list filled.
        f.JiwonResult(Ymd, kind, True)
        Return f
    End Function

    ''' <summary>
    ''' The controls are read as properties, including non-public ones, because the screens expose
    ''' their designer controls that way. A name with no such property makes GetProperty return
    ''' Nothing, and the call then fails with NullReferenceException.
    ''' </summary>
    Private Shared Function Ctl(Of T)(f As Object, name As String) As T
        Return CType(f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f), T)
    End Function

    ''' <summary>
    ''' Sheet 0 is the grid's main view. The lab history tests read sheet 1 of spr_GamsaResult,
    ''' which holds results by date.
    ''' </summary>
    Private Shared Function Sheet(f As Object, grid As String, Optional n As Integer = 0) As SheetView
        Return Ctl(Of FpSpread)(f, grid).Sheets(n)
    End Function

    ''' <summary>The rows of a sheet as "col|col|..." for the columns given.</summary>
    Private Shared Function Lines(s As SheetView, ParamArray cols As Integer()) As List(Of String)
        ' Concatenating with "" turns empty cells into "", so each row becomes a plain string such
        ' as "HB|↓12.5|범위". A row whose chosen cells are all empty is dropped, so blank padding
        ' rows never reach the assertions.
        Return Enumerable.Range(0, s.RowCount).Select(Function(r) String.Join("|", cols.Select(Function(c) s.Cells(r, c).Value & ""))).Where(Function(l) l.Replace("|", "") <> "").ToList()
    End Function

    ''' <summary>
    ''' Reads the first cell of the first row as text. A query that returns no row fails here.
    ''' </summary>
    Private Shared Function Value(sql As String) As String
        Return My_SELECT(DbConnection, sql, WSREC.DBDir).Rows(0)(0) & ""
    End Function

    <Fact>
    Public Sub LabResults_ShowValuesWithRangesAndFlagsOutOfRange()
        Connect()
        ' The male range of HB is 13 to 17, of PLT 150 to 400 and of WBC 4 to 10. The patient is
        ' male, so 12.5 < 13 gets ↓, 450 > 400 gets ↑, and 7.0 is shown unmarked. Column 8 shows
        ' the la_jungsang text that Lab writes.
        Exec("DELETE FROM kgs WHERE gs_code = 'P10B1'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow) VALUES ('P10B1', 'HB', '17', '13', '16', '12'), ('P10B1', 'PLT', '400', '150', '400', '150'), ('P10B1', 'WBC', '10', '4', '10', '4')")
        Lab("P10R0001", "M", "46", "P10B1", "HB=12.5", "PLT=450", "WBC=7.0")
        Dim s = Sheet(Open("P10R0001", "03"), "spr_GamsaResult")
        ' The rows are filtered by name because the sheet may hold other rows. Columns 5, 6 and 8
        ' are name, value and range.
        Assert.Equal({"HB|↓12.5|범위", "PLT|↑450|범위", "WBC|7.0|범위"}, Lines(s, 5, 6, 8).Where(Function(l) l.StartsWith("HB") Or l.StartsWith("PLT") Or l.StartsWith("WBC")).ToArray())
        Dim hb = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, 5).Value & "" = "HB")
        Assert.Equal(Color.Blue, s.Cells(hb, 6).ForeColor)
        ' hb + 1 is taken to be the PLT row, so this relies on PLT being listed right after HB.
        Assert.Equal(Color.Red, s.Cells(hb + 1, 6).ForeColor)
    End Sub

    <Fact>
    Public Sub LabResults_UseTheRangeOfTheSexAndOfChildren()
        Connect()
        ' The item has a female range of 12 to 16 and a child range of 11 to 14.
        Exec("DELETE FROM kgs WHERE gs_code = 'P10B2'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow, gs_childhigh, gs_childlow) VALUES ('P10B2', 'HB', '17', '13', '16', '12', '14', '11')")
        Lab("P10R0002", "F", "40", "P10B2", "HB=12.5")
        Lab("P10R0003", "M", "5", "P10B2", "HB=14.5")
        Assert.Contains("HB|12.5", Lines(Sheet(Open("P10R0002", "03"), "spr_GamsaResult"), 5, 6))
        ' A 5-year-old male with 14.5 is marked ↑. That value is inside the male range of 13 to 17
        ' and above the child range's 14, so the child range is the one applied. The 40-year-old
        ' female with 12.5 stays unmarked inside 12 to 16.
        Assert.Contains("HB|↑14.5", Lines(Sheet(Open("P10R0003", "03"), "spr_GamsaResult"), 5, 6))
    End Sub

    <Fact>
    Public Sub DatesOfTheCombo_AreListedOnceNewestFirstAndMarkedWhereRead()
        Connect()
        Lab("P10R0004", "M", "46", "P10B3", "HB=13")
        ' Two identical gd03 orders on 20261001 plus a gd09 row with gd_chk '1' on the same day.
        ' The combo shows that date once, after the newer 20261110, and appends "(*)" to it.
        Exec("INSERT INTO gd03 (gd_saup, gd_chart, gd_ymd, gd_gubun) VALUES ('01', 'P10R0004', '20261001', '03'), ('01', 'P10R0004', '20261001', '03');" &
             "INSERT INTO gd09 (gd_saup, gd_chart, gd_yuhyung, gd_ymd, gd_gubun, gd_chk) VALUES ('01', 'P10R0004', '04', '20261001', '09', '1')")
        Dim f = Open("P10R0004", "03")
        Assert.Equal({"2026-11-10", "2026-10-01(*)"}, f.com_Ymd.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub Reading_TypedForAnExam_IsSavedAndShowsOnTheReadingsTab()
        Connect()
        ' LAST_INSERT_ID() inside the same batch ties the ch item to the gd05 order just inserted.
        Exec("CREATE TABLE IF NOT EXISTS ch202611 LIKE ch;" &
             "INSERT INTO gd05 (gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_sebugubun) VALUES ('01', '2', 'P10R0005', '04', '01', '20261110', '05', '05');" &
             "INSERT INTO ch202611 (ch_saup, ch_weibgu, ch_chart, ch_yuhyung, ch_jinchal, ch_ymd, ch_gubun, ch_sebugubun, ch_gdauto, ch_jrauto, ch_jyauto, ch_yscode, ch_myung, ch_chk) " &
             "VALUES ('01', '2', 'P10R0005', '04', '01', '20261110', '05', '05', LAST_INSERT_ID(), 9105, 9205, 'G2101', 'Chest PA', '1')")
        Dim f = Open("P10R0005", "05")
        Assert.Equal({"G2101|Chest PA"}, Lines(Sheet(f, "spr_BangsaResult"), 5, 6).ToArray())
        f.Tab_Main.SelectedTabIndex = 1
        ' Two readings are entered one after the other on the same exam. The asserts below show
        ' that the second replaces the first instead of adding a row.
        For Each reading In {"첫 판독", "폐야 깨끗함"}
            ' The exam's row is made active before the input button, so the reading attaches to
            ' that exam.
            Sheet(f, "spr_BangsaResult").SetActiveCell(0, 5)
            Ctl(Of DevComponents.DotNetBar.ButtonItem)(f, "btn_PanDokInput").RaiseClick()
            Ctl(Of Control)(f, "txt_Reading").Text = reading
            Ctl(Of Button)(f, "btn_ReadingSearch").PerformClick()
        Next
        ' One breport row holds the latest text and the name of doctor '01' set up in Open.
        Assert.Equal("1|폐야 깨끗함|김의사", Value("SELECT CONCAT(COUNT(*), '|', MAX(bre_result), '|', MAX(bre_docname)) FROM breport WHERE bre_chart = 'P10R0005'"))
        Assert.Equal("1", Value("SELECT ch_savechk FROM ch202611 WHERE ch_chart = 'P10R0005'"))
        ' Opening again with kind 09 shows the saved reading, with the exam code and name, on the
        ' readings grid.
        Dim again = Open("P10R0005", "09")
        Assert.Equal({"G2101|Chest PA|폐야 깨끗함|김의사"}, Lines(Sheet(again, "spr_PanDokResult"), 3, 4, 6, 7).ToArray())
    End Sub

    <Fact>
    Public Sub BloodIssued_ShowsTheBagsOfTheDay()
        Connect()
        ' The two bags are issued on consecutive days, each key ending in its day. bloodin
        ' supplies the validity date by bag number.
        Exec("INSERT INTO bloodout (bo_key, bo_barno, bo_yscode, bo_myung, bo_abotype, bo_outymd) VALUES ('01-2-P10R0006-04-01-20261110', 'BAG-6', 'X2021', '농축적혈구', 'A+', '20261110'), ('01-2-P10R0006-04-01-20261109', 'BAG-5', 'X2021', '농축적혈구', 'A+', '20261109');" &
             "INSERT INTO bloodin (bi_barno, bi_validymd) VALUES ('BAG-6', '20261201'), ('BAG-5', '20261201')")
        Dim f = Open("P10R0006", "")
        Dim s = Sheet(f, "spr_BloodResult")
        ' Only the bag of the visit day shows, and its validity date is shown as yyyy-MM-dd. The
        ' combo still lists both issue days, newest first.
        Assert.Equal({"BAG-6|A+|2026-12-01"}, Lines(s, s.Columns("혈액번호").Index, s.Columns("혈액형").Index, s.Columns("유효기간").Index).ToArray())
        Assert.Equal({"2026-11-10", "2026-11-09"}, f.com_Ymd.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub HbA1cResult_GoesIntoTheNoteWindowAsMT057()
        Connect()
        ' P10H1 is linked to code D3061000 and P10H2 to D2200000. isHBA1C answers True only for
        ' the first.
        Exec("DELETE FROM yj WHERE ys_code IN ('P10H1', 'P10H2'); INSERT INTO yj (ys_code, jk_ycode) VALUES ('P10H1', 'D3061000'), ('P10H2', 'D2200000')")
        Lab("P10R0007", "M", "46", "P10H1", "A1C=6.84")
        Dim f = Open("P10R0007", "03")
        ' The private check is called through reflection on the open screen.
        Dim isHbA1c = Function(code As String) CBool(GetType(ComPublic.frmJiwonResult).GetMethod("isHBA1C", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {code}))
        Assert.True(isHbA1c("P10H1"))
        Assert.False(isHbA1c("P10H2"))
        Dim host = CType(f.Public_Main, Host)
        Exec($"CREATE TABLE IF NOT EXISTS `{WSREC.JinryoDir}01`.jc202611 LIKE jc")
        ' The consultation form shares the visit record and sits in host.frmChamgo, where the
        ' results screen can reach it through Public_Main. The jc month table it writes to is
        ' created just above.
        host.frmChamgo = New ComPublic.frmConsultation With {.Public_Main = New P2ConsultationTests.Host With {.JR = host.JR}, .CurrentUser = f.CurrentUser,
                                                             .DBNAME = WSREC.JinryoDir, .JRTABLE = "jr", .JCTABLE = "jc", .JITEM = "jc"}
        ' Environment_Setting runs before the menu is used so the note grid sprCham0 is ready.
        host.frmChamgo.Environment_Setting()
        Dim s = Sheet(f, "spr_GamsaResult")
        ' The A1C value cell (column 6) is made active, because the menu takes its value from
        ' there.
        s.SetActiveCell(Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, 5).Value & "" = "A1C"), 6)
        Ctl(Of ToolStripMenuItem)(f, "tsmi참고사항등록").PerformClick()
        Dim notes = CType(host.frmChamgo.Controls.Find("sprCham0", True)(0), FpSpread).ActiveSheet
        ' The note appears under category MT057 as value/date, with 6.84 shown as 6.8 followed by
        ' 20261110.
        Assert.Contains("MT057|6.8/20261110", Lines(notes, notes.Columns("분류").Index, notes.Columns("참고사항").Index))
    End Sub

    <Fact>
    Public Sub LabResults_WithOnlyALowerLimitSetUp_FlagOnlyValuesBelowIt()
        Connect()
        ' Both upper limits are empty strings, so only the lower limits can flag. ALB 4.0 ≥ 3.5
        ' stays unmarked and GLB 1.0 < 2.0 gets ↓.
        Exec("DELETE FROM kgs WHERE gs_code = 'P10B4'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow) VALUES ('P10B4', 'ALB', '', '3.5', '', '3.5'), ('P10B4', 'GLB', '', '2.0', '', '2.0')")
        Lab("P10R0008", "M", "46", "P10B4", "ALB=4.0", "GLB=1.0")
        Dim rows = Lines(Sheet(Open("P10R0008", "03"), "spr_GamsaResult"), 5, 6)
        Assert.Contains("ALB|4.0", rows)
        Assert.Contains("GLB|↓1.0", rows)
    End Sub

    <Fact>
    Public Sub LabHistory_ByDate_MarksValuesOutOfTheItemsRangeInRed()
        Connect()
        Exec("DELETE FROM kgs WHERE gs_code = 'P10B5'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow) VALUES ('P10B5', 'HB', '17', '13', '16', '12')")
        Lab("P10R0009", "M", "46", "P10B5", "HB=11")
        Dim f = Open("P10R0009", "03")
        ' The birth date is set on the host's visit record before the by-date search runs.
        CType(f.Public_Main, Host).JR.birthDay = "19800101"
        ' Unchecking opt_List switches to the by-date history that mSearch fills into sheet 1.
        f.opt_List.Checked = False
        f.ReportStartDate.Value = New Date(2026, 11, 1) : f.dt_Geymd.Value = New Date(2026, 11, 30)
        f.mSearch()
        Dim s = Sheet(f, "spr_GamsaResult", 1)
        Dim hb = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, 3).Value & "" = "HB")
        ' In the history sheet, column 3 is the item and column 4 the value. 11 is below the male
        ' low of 13, so it is red with no arrow.
        Assert.Equal("11", s.Cells(hb, 4).Value & "")
        Assert.Equal(Color.Red, s.Cells(hb, 4).ForeColor)
    End Sub

    <Fact>
    Public Sub LabHistory_OverMonthsWithoutResults_ShowsAnEmptyTable()
        Connect()
        Lab("P10R0010", "M", "46", "P10B5", "HB=14")
        Dim f = Open("P10R0010", "03")
        f.opt_List.Checked = False
        ' Two months in 2001 hold no results, so the history search leaves sheet 1 with zero rows.
        f.ReportStartDate.Value = New Date(2001, 1, 1) : f.dt_Geymd.Value = New Date(2001, 2, 28)
        f.mSearch()
        Assert.Equal(0, Sheet(f, "spr_GamsaResult", 1).RowCount)
    End Sub

    ''' <summary>The list made as the host makes it, searched over the day on the tab given.</summary>
    Private Shared Function List(tab As Integer, ward As String) As ComPublic.frmJiwonResultList
        ' The list takes a Host with no fields set, visit type 2 and a user of department 01.
        Dim f As New ComPublic.frmJiwonResultList With {.Public_Main = New Host, .VisitType = "2",
            .JiwonRusrR = New cspVarSetup.clsVarSetup.userRecord With {.ID = "u1", .aSelect = "1", .Bu = "01"}}
        f.Show()
        f.dt_Symd.Value = New Date(2026, 11, 10) : f.EndDate.Value = New Date(2026, 11, 10)
        ' A ward is written as "code name". An empty text searches every ward.
        Ctl(Of ComboBox)(f, "cmbByungDong").Text = ward
        ' The tabs used below are 0 for lab, 1 for radiology and 3 for blood.
        Ctl(Of DevComponents.DotNetBar.SuperTabControl)(f, "tab_Main").SelectedTabIndex = tab
        Ctl(Of Button)(f, "btn_mSearch").PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub List_ShowsTheLabValuesOfTheDayOfTheWardChosen()
        Connect()
        ' Station 87 has a name row (index 1) and a row with index 2 mapping ward code 801 to it.
        ' Code 901 maps to station 88.
        Exec("DELETE FROM bsbase WHERE bsb_station IN ('87', '88'); INSERT INTO bsbase (bsb_index, bsb_station, bsb_stationname, bsb_bscode) VALUES ('1', '87', '8병동', ''), ('2', '87', '', '801'), ('2', '88', '', '901');" &
             "DELETE FROM kgs WHERE gs_code = 'P10L1'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow) VALUES ('P10L1', 'HB', '17', '13', '16', '12')")
        Lab("P10L0001", "M", "46", "P10L1", "HB=11")
        Lab("P10L0002", "M", "46", "P10L1", "HB=15")
        ' Lab sets ward 301. The patients are moved so that only P10L0001 falls under station 87.
        Exec("UPDATE gd03 SET gd_bscode = '801' WHERE gd_chart = 'P10L0001'; UPDATE gd03 SET gd_bscode = '901' WHERE gd_chart = 'P10L0002'")
        Dim s = Sheet(List(0, "87 8병동"), "spr_GamsaResult")
        Dim rows = Lines(s, s.Columns("차트번호").Index, s.Columns("검사명칭").Index, s.Columns("결과치").Index)
        Assert.Contains("P10L0001|HB|↓11", rows)
        ' P10L0002 is in ward 901, which belongs to station 88, so it is left out.
        Assert.DoesNotContain(rows, Function(r) r.StartsWith("P10L0002"))
    End Sub

    <Fact>
    Public Sub List_WithOnlyALowerLimitSetUp_FlagsOnlyValuesBelowIt()
        Connect()
        Exec("DELETE FROM kgs WHERE gs_code = 'P10L2'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow) VALUES ('P10L2', 'ALB', '', '3.5', '', '3.5')")
        Lab("P10L0003", "M", "46", "P10L2", "ALB=4.0")
        Dim s = Sheet(List(0, ""), "spr_GamsaResult")
        Assert.Contains("P10L0003|ALB|4.0", Lines(s, s.Columns("차트번호").Index, s.Columns("검사명칭").Index, s.Columns("결과치").Index))
    End Sub

    <Fact>
    Public Sub List_LabValuesKeptOnTheOrderedItem_AreShownAndFlaggedOutOfRange()
        Connect()
        Exec("DELETE FROM kgs WHERE gs_code = 'P10L5'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow) VALUES ('P10L5', 'HB', '17', '13', '16', '12')")
        ' Lab is given no values, so only the order and its item exist.
        Lab("P10L0005", "M", "46", "P10L5")
        Lab("P10L0006", "M", "46", "P10L5")
        ' The values are kept on the ch item itself: 11 for P10L0005 and 15 for P10L0006.
        Exec("UPDATE ch202611 SET ch_subcode = 'HB', ch_submyung = 'HB', ch_values = IF(ch_chart = 'P10L0005', '11', '15') WHERE ch_chart IN ('P10L0005', 'P10L0006')")
        Dim f = List(0, "")
        ' The private labResult is called directly for the fixed day, on top of the search that
        ' List already ran.
        GetType(ComPublic.frmJiwonResultList).GetMethod("labResult", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {"00", "00", Ymd, Ymd, ""})
        Dim s = Sheet(f, "spr_GamsaResult")
        Dim rows = Lines(s, s.Columns("차트번호").Index, s.Columns("검사명칭").Index, s.Columns("결과치").Index)
        ' HB 11 < 13 gets ↓, and 15 inside 13 to 17 stays unmarked.
        Assert.Contains("P10L0005|HB|↓11", rows)
        Assert.Contains("P10L0006|HB|15", rows)
    End Sub

    <Fact>
    Public Sub List_SearchOfADayWithoutOrders_LeavesNoRowsOfTheSearchBefore()
        Connect()
        Lab("P10L0004", "M", "46", "P10L3", "HB=14")
        Dim f = List(0, "")
        Dim s = Sheet(f, "spr_GamsaResult")
        Assert.Contains("P10L0004", Lines(s, s.Columns("차트번호").Index))
        ' A day in 2001 with no orders is then searched on the same list.
        f.dt_Symd.Value = New Date(2001, 1, 2) : f.EndDate.Value = New Date(2001, 1, 2)
        Ctl(Of Button)(f, "btn_mSearch").PerformClick()
        ' s is the same sheet object as before, so an empty result shows that the earlier rows
        ' were cleared.
        Assert.Empty(Lines(s, s.Columns("차트번호").Index))
    End Sub

    <Fact>
    Public Sub List_RadiologyTabShowsTheOrdersOfTheDay()
        Connect()
        Exec("CREATE TABLE IF NOT EXISTS ch202611 LIKE ch;" &
             "INSERT INTO gd05 (gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_gubun, gd_sebugubun) VALUES ('01', '2', 'I28R0001', '04', '01', '20261110', '05', '05');" &
             "INSERT INTO ch202611 (ch_chart, ch_ymd, ch_gubun, ch_gdauto, ch_yscode, ch_myung, ch_chk) VALUES ('I28R0001', '20261110', '05', LAST_INSERT_ID(), 'G2801', 'Chest PA', '1')")
        ' Tab 1 lists the day's radiology orders with chart, code and name.
        Dim s = Sheet(List(1, ""), "spr_BangsaResult")
        Assert.Contains("I28R0001|G2801|Chest PA", Lines(s, s.Columns("차트번호").Index, s.Columns("코드").Index, s.Columns("명칭").Index))
    End Sub

    <Fact>
    Public Sub List_BloodTabShowsEachValueUnderItsHeader_AndTheValidityDate()
        Connect()
        ' The bag carries tester, issuer and receiver. bloodin adds the in-date and validity date,
        ' which are shown as yyyy-MM-dd.
        Exec("INSERT INTO bloodout (bo_key, bo_barno, bo_yscode, bo_myung, bo_abotype, bo_tester, bo_etc1, bo_accepter) VALUES ('01-2-I28B0001-04-01-20261110', 'BAG-28', 'X2021', '농축적혈구', 'A+', '검사김', '출고박', '수령이');" &
             "INSERT INTO bloodin (bi_barno, bi_inymd, bi_validymd) VALUES ('BAG-28', '20261105', '20261201')")
        Dim s = Sheet(List(3, ""), "spr_BloodResult")
        ' Columns are found by their header names, so the check does not depend on column order.
        Assert.Contains("BAG-28|검사김|출고박|수령이|2026-11-05|2026-12-01", Lines(s, {"혈액번호", "검사자", "출고자", "수령인", "입고일자", "유효기간"}.Select(Function(c) s.Columns(c).Index).ToArray()))
    End Sub
End Class
