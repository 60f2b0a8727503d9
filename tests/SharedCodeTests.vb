Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup
Imports ComPublic
Imports ComPublic.modEMRWardRecord

''' <summary>The shared look-ups (modDataSeek, modEMRWardRecord, modPublic) on rows each test inserts.</summary>
Public Class SharedCodeTests
    ''' <summary>
    ''' Runs statements in the DBDir database plus "01", where the unqualified month tables in these
    ''' tests are created.
    ''' </summary>
    Private Shared Sub Site(sql As String)
        Connect()
        My_EXECUTE(DbConnection, sql, WSREC.DBDir & "01")
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row as text, or Nothing when there are no rows;
    ''' appending "" turns DBNull into "".
    ''' </summary>
    Private Shared Function Value(sql As String) As String
        Connect()
        Dim dt = My_SELECT(DbConnection, sql, WSREC.DBDir)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0) & "")
    End Function

    <Fact>
    Public Sub jrAutoSeek_FindsTheLatestLiveVisitOfTheDayAndItsKeys()
        ' Three visits on one day: an outpatient visit with weibgu 2 and jinchal D1, a live
        ' inpatient visit with D2, and a cancelled one with D3.
        Site("CREATE TABLE IF NOT EXISTS jr202612 LIKE jr; DELETE FROM jr202612 WHERE jr_chart = 'T6JR01';" &
             "INSERT INTO jr202612 (jr_saup, jr_chart, jr_ymd, jr_weibgu, jr_yuhyung, jr_jinchal, jr_dc) VALUES " &
             "('01', 'T6JR01', '20261203', '2', '11', 'D1', '0'), ('01', 'T6JR01', '20261203', '1', '11', 'D2', '0')," &
             "('01', 'T6JR01', '20261203', '1', '11', 'D3', '1')")
        ' GROUP_CONCAT ordered by jr_auto lists the ids in insert order, so ids(0) is the D1 visit
        ' and ids(1) the D2 visit.
        Dim ids = Value("SELECT GROUP_CONCAT(jr_auto ORDER BY jr_auto) FROM " & WSREC.DBDir & "01.jr202612 WHERE jr_chart = 'T6JR01'").Split(","c)
        Dim weibgu As Object = "", jinchal As Object = ""
        ' The cancelled visit (D3) is passed over; the latest live one comes back with its keys.
        Assert.Equal(CLng(ids(1)), jrAutoSeek(WSREC.JinryoDir, "jr202612", "01", "", "T6JR01", "", "", "20261203", Weibgu2:=weibgu, Jinchal2:=jinchal))
        Assert.Equal("1|D2", weibgu & "|" & jinchal)
        ' With all keys given, the D1 visit comes back.
        Assert.Equal(CLng(ids(0)), jrAutoSeek(WSREC.JinryoDir, "jr202612", "01", "2", "T6JR01", "11", "D1", "20261203"))
        ' A date with no visit returns 0.
        Assert.Equal(0L, jrAutoSeek(WSREC.JinryoDir, "jr202612", "01", "", "T6JR01", "", "", "20261204"))
        ' A month table that was never created also returns 0 instead of raising an error.
        Assert.Equal(0L, jrAutoSeek(WSREC.JinryoDir, "jr209912", "01", "", "T6JR01", "", "", "20991203"))
    End Sub

    <Fact>
    Public Sub jyMaxSeeks_AllOrdersOrLiveOnesOfTheVisit()
        ' Visit 960001 has orders with dup 1 and 2 that are live and dup 3 that is cancelled;
        ' another chart has dup 9 under visit 960002.
        Site("CREATE TABLE IF NOT EXISTS jy202612 LIKE jy; DELETE FROM jy202612 WHERE jy_chart IN ('T6JY01', 'T6JY02');" &
             "INSERT INTO jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_dc) VALUES " &
             "(960001, '01', '1', 'T6JY01', '11', 'D1', '20261205', 1, '0'), (960001, '01', '1', 'T6JY01', '11', 'D1', '20261205', 2, '0')," &
             "(960001, '01', '1', 'T6JY01', '11', 'D1', '20261205', 3, '1'), (960002, '01', '1', 'T6JY02', '11', 'D1', '20261205', 9, '0')")
        ' jyMaxSeqSeek gives 3, which counts the cancelled order; jyMaxDupSeek gives 2, which
        ' leaves it out. The 9 on the other visit counts in neither.
        Assert.Equal(3, jyMaxSeqSeek(WSREC.JinryoDir, "jy202612", "01", 960001))
        Assert.Equal(2, jyMaxDupSeek(WSREC.JinryoDir, "jy202612", "01", 960001))
        ' A table named with its database reads the same columns.
        Assert.Equal(3, jyMaxSeqSeekFromChart(WSREC.JinryoDir, WSREC.DBDir & "01.jy202612", "01", "1", "T6JY01", "11", "D1", "20261205"))
        ' A date with no orders gives 0.
        Assert.Equal(0, jyMaxSeqSeekFromChart(WSREC.JinryoDir, "jy202612", "01", "1", "T6JY01", "11", "D1", "20261206"))
        ' A table that doesn't exist gives 0.
        Assert.Equal(0, jyMaxDupSeek(WSREC.JinryoDir, "jy209912", "01", 960001))
    End Sub

    <Fact>
    Public Sub AdmissionSeeks_ReadTheAdmissionCoveringTheDate()
        ' Three admissions: one closed from 1201 to 1210, one cancelled and open from 1214, and
        ' one live and open from 1220.
        Exec("DELETE FROM it WHERE it_chart = 'T6IT01';" &
             "INSERT INTO it (it_chart, it_ibymd, it_teymd, it_bscode, it_jinchal, it_dc) VALUES " &
             "('T6IT01', '20261201', '20261210', '301', 'D1', '0'), ('T6IT01', '20261214', '', '302', 'D2', '1')," &
             "('T6IT01', '20261220', '', '303', 'D3', '0')")
        ' 1205 falls inside the closed admission; 1212 lies between admissions; 1215 is covered
        ' only by the cancelled one; 1225 falls in the open live one.
        Assert.True(IbwonCheck("T6IT01", "20261205"))
        Assert.False(IbwonCheck("T6IT01", "20261212"))
        Assert.False(IbwonCheck("T6IT01", "20261215"))
        Assert.True(IbwonCheck("T6IT01", "20261225"))
        ' The closed admission returns its discharge date, and the open one returns "".
        Assert.Equal("20261210", tewonDateSeek("T6IT01", "20261201"))
        Assert.Equal("", tewonDateSeek("T6IT01", "20261220"))
        Dim bs = "", jin = ""
        ' bs and jin are ByRef and receive the bscode and jinchal of the admission found.
        IbwonJinchal("T6IT01", "20261201", "20261205", bs, jin)
        Assert.Equal("301|D1", bs & "|" & jin)
        ' With no admission date given, the date 20261222 alone selects the live admission from
        ' 1220.
        IbwonJinchal("T6IT01", "", "20261222", bs, jin)
        Assert.Equal("303|D3", bs & "|" & jin)
    End Sub

    <Fact>
    Public Sub birthDaySeek_TakesTheCenturyFromTheSeventhDigit_AndStringOutNumericKeepsDigits()
        ' The seventh digit, with any dash dropped, picks the century: 1 and 5 give 19, 4 gives 20
        ' and 9 gives 18. Input shorter than seven digits gives "".
        Assert.Equal("19800515", birthDaySeek("800515-1234567"))
        Assert.Equal("20010515", birthDaySeek("0105154234567"))
        Assert.Equal("19900101", birthDaySeek("900101-5"))
        Assert.Equal("18990101", birthDaySeek("990101-9"))
        Assert.Equal("", birthDaySeek("8005"))
        ' Non-digits are dropped, so "09:30" becomes "0930"; Nothing gives "".
        Assert.Equal("0930", stringOutNumeric("09:30"))
        Assert.Equal("", stringOutNumeric(Nothing))
    End Sub

    <Fact>
    Public Sub MaxYeonNO_NextNumberOfTheYear()
        ' The year 2031 has numbers 7 and 12 and one blank; 2030 has 99.
        Exec("DELETE FROM breport WHERE bre_ymd LIKE '2031%' OR bre_ymd LIKE '2032%' OR bre_ymd LIKE '2030%';" &
             "INSERT INTO breport (bre_ymd, bre_num) VALUES ('20310105', '7'), ('20311231', '12'), ('20310301', ''), ('20301231', '99')")
        ' The highest 2031 number is 12, so 13 comes back; the blank and 2030's 99 don't count.
        Assert.Equal("13", MaxYeonNO("20310601"))
        ' A year with no rows starts at 1.
        Assert.Equal("1", MaxYeonNO("20320101"))
    End Sub

    <Fact>
    Public Sub CodeNames_AcupointAndTheGongsangGroup()
        Exec("DELETE FROM hhy WHERE hy_code = 'T6HY1'; INSERT INTO hhy (hy_code, hy_myung) VALUES ('T6HY1', '합곡');" &
             "DELETE FROM kt WHERE kt_myung = '공상' OR LEFT(kt_code, 2) IN ('Z8', 'Z9');" &
             "INSERT INTO kt (kt_code, kt_myung) VALUES ('Z900', '공상'), ('Z901', '산재공상'), ('Z902', '군공상'), ('Z800', '기타'), ('Z803', '다른것')")
        ' A code with no hhy row gives "".
        Assert.Equal("합곡", hyulNameSeek("T6HY1"))
        Assert.Equal("", hyulNameSeek("T6HY2"))
        Dim d = GetDic_Gongsang()
        ' Only Z901 and Z902 come back, keyed by their last two characters; Z900 and the Z8 rows
        ' are left out.
        Assert.Equal("01=산재공상,02=군공상", String.Join(",", d.Select(Function(p) p.Key & "=" & p.Value)))
    End Sub

    <Fact>
    Public Sub nsLogsInsertFromAuto_CopiesTheNoteIntoItsLog_AndReadsBack()
        Exec("DELETE FROM ns WHERE ns_chart = 'T6NS01';" &
             "INSERT INTO ns (ns_saup, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_username, ns_dc) VALUES ('01', 'T6NS01', '20261207', '0930', '활력징후 안정', 'nurseA', '0')")
        ' Val turns the text from Value into the number the log calls take.
        Dim auto = Val(Value("SELECT ns_auto FROM ns WHERE ns_chart = 'T6NS01'"))
        ' Copies the note into nslogs with log_gubun "U".
        nsLogsInsertFromAuto(auto, "U", "ns")
        ' Ordering by log_date descending reads the newest log row for this note.
        Assert.Equal("U|활력징후 안정", Value($"SELECT CONCAT(log_gubun, '|', ns_neyong1) FROM nslogs WHERE ns_auto = {auto} ORDER BY log_date DESC"))
        Dim rec As NursingRecord
        ' The record gets the note's fields; oNeyong1 holds the same text as Neyong1 right after
        ' reading.
        Assert.True(nsReadFromAuto(auto, rec))
        Assert.Equal("0930|활력징후 안정|활력징후 안정", rec.Time & "|" & rec.Neyong1 & "|" & rec.oNeyong1)
        ' Clearing leaves the text empty and Auto at 0.
        NursingRecordClear(rec)
        Assert.Equal("|0", rec.Neyong1 & "|" & rec.Auto)
    End Sub

    <Fact>
    Public Sub nsUserSeek_TellsOfALiveNoteByAnotherUser()
        Exec("DELETE FROM ns WHERE ns_chart = 'T6NS02';" &
             "INSERT INTO ns (ns_chart, ns_ymd, ns_username, ns_dc) VALUES ('T6NS02', '20261208', 'nurseA', '0'), ('T6NS02', '20261209', 'nurseB', '1')")
        ' The note on 1208 was written by nurseA, so only another user gets True.
        Assert.False(nsUserSeek("T6NS02", "20261208", "nurseA"))
        Assert.True(nsUserSeek("T6NS02", "20261208", "nurseB"))
        ' nurseB's note on 1209 is cancelled, so for that date nothing counts against nurseA.
        Assert.False(nsUserSeek("T6NS02", "20261209", "nurseA"))
    End Sub

    <Fact>
    Public Sub IsReIbwon_OnlyAnInpatientVisitOnTheDayOfDischargeAndReadmission()
        ' One admission ends on 1210 and a new one starts the same day.
        Exec("DELETE FROM it WHERE it_chart = 'T6RE01';" &
             "INSERT INTO it (it_chart, it_ibymd, it_teymd, it_dc) VALUES ('T6RE01', '20261201', '20261210', '0'), ('T6RE01', '20261210', '', '0')")
        Connect()
        ' An inpatient visit (weibgu 1) on 1210, checked against the admission that starts that
        ' day.
        Dim jr As New jrRecord With {.Chart = "T6RE01", .Weibgu = "1", .Ymd = "20261210"}
        Dim it As New ittRecord With {.Ibymd = "20261210", .Teymd = ""}
        Assert.True(modPublic.IsReIbwon(jr, it))
        ' An outpatient visit on the same day gives False.
        jr.Weibgu = "2"
        Assert.False(modPublic.IsReIbwon(jr, it))
        ' Checked against the 1201 admission instead, the day is not a readmission, so False.
        jr.Weibgu = "1" : it.Ibymd = "20261201"
        Assert.False(modPublic.IsReIbwon(jr, it))
    End Sub

    <Fact>
    Public Sub SearchDays_GivenDaysOrTheWeeklySetting()
        ' Both settings are global, so they are saved here and put back in Finally for other
        ' tests.
        Dim week = WSREC.WeekChurbang, setup = WSREC.Setup103
        Try
            ' A value of 150 is kept at 99.
            Dim s As New PublicMainSettings With {.SearchDays = 150}
            Assert.Equal(99, s.SearchDays)
            ' With 0 days, a weekly setting of "Y" with Setup103 "7" gives 7.
            s.SearchDays = 0
            WSREC.WeekChurbang = "Y" : WSREC.Setup103 = "7"
            Assert.Equal(7, s.SearchDays)
            ' Setup103 "40" gives 1.
            WSREC.Setup103 = "40"
            Assert.Equal(1, s.SearchDays)
            ' Without the weekly setting, 1 comes back even with Setup103 "7".
            WSREC.WeekChurbang = "" : WSREC.Setup103 = "7"
            Assert.Equal(1, s.SearchDays)
        Finally
            WSREC.WeekChurbang = week : WSREC.Setup103 = setup
        End Try
    End Sub

    <Fact>
    Public Sub GumSaName_SiteNamesOrLettersAToJ()
        ' Global site settings are saved and restored in Finally.
        Dim g0 = WSREC.KichoGum0, g1 = WSREC.KichoGum1
        Try
            ' A set name is used as it is; an empty one falls back to a letter: B for KichoGum1
            ' and J for KichoGum9.
            WSREC.KichoGum0 = "혈액" : WSREC.KichoGum1 = ""
            modPublic.GumSaName()
            Assert.Equal("혈액|B|J", modPublic.GumsaNames.KichoGum0 & "|" & modPublic.GumsaNames.KichoGum1 & "|" & modPublic.GumsaNames.KichoGum9)
        Finally
            WSREC.KichoGum0 = g0 : WSREC.KichoGum1 = g1
        End Try
    End Sub

    <Fact>
    Public Sub jiTableInsert_WritesTheRecordLineThat_jiAutoSeekFinds()
        Site("CREATE TABLE IF NOT EXISTS ji202612 LIKE ji; DELETE FROM ji202612 WHERE ji_chart = 'T6JI01'")
        ' The visit and order live only in memory; their autos 960101 and 960201 become the keys
        ' jiAutoSeek searches by.
        Dim jr As New jrRecord With {.Auto = 960101, .Saup = "01", .Weibgu = "1", .Chart = "T6JI01", .Yuhyung = "11", .Jinchal = "D1", .Ymd = "20261211"}
        Dim jy As New jyRecord With {.Auto = 960201, .ysCode = "T6YS1", .Myung = "수액", .Ilto = 1, .Haesu = 2, .Chongto = 1}
        ' The 4 passed here is what jyMaxSeqSeek later reads back from the ji table.
        jiTableInsert(WSREC.JinryoDir, jr, jy, "ji202612", "D1", 4, "", "", "nurseA")
        Dim code = ""
        ' The matched row's code goes into the ByRef code argument, and an auto above 0 comes
        ' back.
        Dim auto = jiAutoSeek(WSREC.JinryoDir & "01", "ji202612", 960101, "01", "20261211", "T6YS1", 960201, code)
        Assert.True(auto > 0)
        Assert.Equal("T6YS1", code)
        Assert.Equal(4, jyMaxSeqSeek(WSREC.JinryoDir, "ji202612", "01", 960101))
        ' This call passes the bare JinryoDir and a jy auto of 960202 that no row has, and gets 0.
        Assert.Equal(0L, jiAutoSeek(WSREC.JinryoDir, "ji202612", 960101, "01", "20261211", "T6YS1", 960202, code))
    End Sub

    <Fact>
    Public Sub gdSave_OneRequestForTheDaysLiveLabOrders_LinkedToThem()
        ' Three live-or-cancelled lab orders for one day: L1 and L2 are live and L3 is cancelled.
        Exec("CREATE TABLE IF NOT EXISTS ch202612 LIKE ch; DELETE FROM ch202612 WHERE ch_chart = 'T6GD01'; DELETE FROM gd09 WHERE gd_chart = 'T6GD01';" &
             "INSERT INTO ch202612 (ch_saup, ch_weibgu, ch_chart, ch_yuhyung, ch_jinchal, ch_ymd, ch_gubun, ch_sebugubun, ch_yscode, ch_dc) VALUES " &
             "('01', '2', 'T6GD01', '11', 'D1', '20261212', '09', '1', 'L1', '0'), ('01', '2', 'T6GD01', '11', 'D1', '20261212', '09', '1', 'L2', '0')," &
             "('01', '2', 'T6GD01', '11', 'D1', '20261212', '09', '1', 'L3', '1')")
        Dim jr As New jrRecord With {.Auto = 960301, .Saup = "01", .Weibgu = "2", .Chart = "T6GD01", .Yuhyung = "11", .Jinchal = "D1", .Suname = "검사", .Sex = "M", .Age = 40}
        ' Before any save, no request exists for the day.
        Assert.False(JiwonAllExists("01", "2", "T6GD01", "검사", "11", "D1", "20261212", False))
        ' gdSave runs twice; the count below shows the second call adds no second request.
        For i = 1 To 2
            gdSave(Nothing, jr, False, Nothing, New userRecord With {.ID = "docA"}, "20261212", "ch202612", "", "19861212", "", 0, "la202612")
        Next
        Dim gd = gdAutoSeek("gd09", "01", "2", "T6GD01", "11", "D1", "20261212", "09", "1")
        Assert.Equal("1", Value("SELECT COUNT(*) FROM gd09 WHERE gd_chart = 'T6GD01'"))
        ' Both live orders carry the request's auto; the cancelled L3 keeps 0.
        Assert.Equal($"L1={gd},L2={gd},L3=0", Value("SELECT GROUP_CONCAT(CONCAT(ch_yscode, '=', ch_gdauto) ORDER BY ch_yscode) FROM ch202612 WHERE ch_chart = 'T6GD01'"))
        Assert.True(JiwonAllExists("01", "2", "T6GD01", "검사", "11", "D1", "20261212", False))
    End Sub

    <Fact>
    Public Sub abNormalCheck_RangeBySexAndChildAge_ElseTheSavedFlag()
        ' The ranges are 13–17 for males, 12–16 for females and 10–14 for children.
        Exec("DELETE FROM kgs WHERE gs_code = 'T6GS1'; INSERT INTO kgs (gs_code, gs_subcode, gs_malehigh, gs_malelow, gs_femalehigh, gs_femalelow, gs_childhigh, gs_childlow) " &
             "VALUES ('T6GS1', 'A', '17', '13', '16', '12', '14', '10')")
        Dim sign = ""
        ' 12.5 is under the male low of 13, so True and a down arrow.
        Assert.True(abNormalCheck("M", "40", "T6GS1", "A", "12.5", sign))
        Assert.Equal("↓", sign)
        ' 12.5 lies within the female range, so False.
        Assert.False(abNormalCheck("F", "40", "T6GS1", "A", "12.5"))
        ' Age 5 takes the child range; 15 is over 14, so True and an up arrow.
        Assert.True(abNormalCheck("F", "5", "T6GS1", "A", "15", sign))
        Assert.Equal("↑", sign)
        ' Subcode B has no range row, so the value alone gives False; passing "1" as the last
        ' argument gives True.
        Assert.False(abNormalCheck("M", "40", "T6GS1", "B", "99"))
        Assert.True(abNormalCheck("M", "40", "T6GS1", "B", "99", "", "1"))
    End Sub

    <Fact>
    Public Sub EMRSignRequest_SignsForAUserWithAnIdOnly()
        Connect()
        Dim text = "", auto = ""
        ' A user with only an ID is signed; text and auto come back ByRef, and the stored
        ' es_signtext must equal text.
        Assert.True(EMRSignRequest(New userRecord With {.ID = "t6sign"}, text, "간호기록지", "20261213", "D1", auto))
        Assert.Equal(text, Value($"SELECT es_signtext FROM emrsign2026 WHERE es_auto = {Val(auto)} AND es_userid = 't6sign'"))
        ' An empty ID returns False.
        Assert.False(EMRSignRequest(New userRecord With {.ID = ""}, text, "간호기록지", "20261213", "D1", auto))
    End Sub
End Class
