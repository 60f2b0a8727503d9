Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports P = ComPublic.Tests.P1PrescriptionTests

''' <summary>The checks the prescription screen runs on an order line (duplicate code, DUR, psychotropic days), and what a
''' saved line keeps (its price, its vaccination round), as the doctor room runs them.</summary>
Public Class P1OrderCheckTests
    ''' <summary>
    ''' The prescription screen hosted by the main form, cast to its concrete type so its members
    ''' can be called.
    ''' </summary>
    Private Shared Function Screen(host As ComPublicStart.MainForm) As ComPublic.frmPrescriptions
        Return CType(host.frmPrescription, ComPublic.frmPrescriptions)
    End Function

    ''' <summary>
    ''' Works the same way as typing a code: set the code string, then let the host read it.
    ''' </summary>
    Private Shared Sub Pick(host As ComPublicStart.MainForm, code As String)
        host.YakCodeString = code : host.Read_YakCode()
    End Sub

    ''' <summary>
    ''' WSREC is shared by all tests, so the old value is restored in Finally even when an assertion
    ''' inside fails.
    ''' </summary>
    Private Shared Sub WithSetup2(value As String, action As Action)
        Dim before = WSREC.Setup2
        WSREC.Setup2 = value
        Try
            action()
        Finally
            WSREC.Setup2 = before
        End Try
    End Sub

    <Fact>
    Public Sub ACodeAlreadyOnTheSheet_IsAskedAbout_AndEnteredAgainOnlyOnYes()
        Dim host = P.Open("P1C001", "20261207")
        ' Setup2 "NNY" turns on the duplicate prompt; the next test uses "NNN" and gets no prompt.
        WithSetup2("NNY", Sub()
                              Pick(host, "T1A")
                              ' Answering returns the names of the windows that opened; answering
                              ' No leaves row 1 empty.
                              Assert.Equal({"MessageBoxForm"}, Answering(Sub() Pick(host, "T1A"), Press("No")))
                              Assert.Equal({"T1A", ""}, {P.Cell(host, 0, "코드"), P.Cell(host, 1, "코드")})
                              Answering(Sub() Pick(host, "T1A"), Press("Yes"))
                              Assert.Equal("T1A", P.Cell(host, 1, "코드"))
                          End Sub)
    End Sub

    <Fact>
    Public Sub WithoutTheWorkstationsDuplicateFlag_ASecondCodeGoesInUnasked()
        Dim host = P.Open("P1C002", "20261207")
        WithSetup2("NNN", Sub()
                              Pick(host, "T1A")
                              ' No window opens, and the repeated code lands in row 1.
                              Assert.Empty(Answering(Sub() Pick(host, "T1A"), Press("No")))
                              Assert.Equal("T1A", P.Cell(host, 1, "코드"))
                          End Sub)
    End Sub

    ''' <summary>Picks T1B while a stopped-supply rule (tbjbd48) of its drug code Y1B runs until toDay; returns the windows asked.</summary>
    Private Shared Function PickStopped(host As ComPublicStart.MainForm, toDay As String) As List(Of String)
        ' The stop rule starts on 20200101 and ends on toDay; it is deleted in Finally whatever
        ' the outcome.
        Db.Exec("DELETE FROM tbjbd48 WHERE medc_cd = 'Y1B'; INSERT INTO tbjbd48 (medc_cd, medc_inf_type, rmk, adpt_type, adpt_fr_dt, adpt_to_dt) " &
                $"VALUES ('Y1B', 'C', '시험', '0', '20200101', '{toDay}')")
        Try
            Return Answering(Sub() Pick(host, "T1B"), Press("No"))
        Finally
            Db.Exec("DELETE FROM tbjbd48 WHERE medc_cd = 'Y1B'")
        End Try
    End Function

    <Fact>
    Public Sub ADrugWhoseSupplyIsStopped_IsAskedAbout_AndLeftOutOnNo()
        Dim host = P.Open("P1C003", "20261207")
        ' A rule running to 99991231 covers the visit of 20261207, so a box opens and No keeps the
        ' code off row 0.
        Assert.Equal({"MessageBoxForm"}, PickStopped(host, "99991231"))
        Assert.Equal("", P.Cell(host, 0, "코드"))
    End Sub

    <Fact>
    Public Sub AStopRuleThatEndedBeforeTheVisit_AsksNothing()
        Dim host = P.Open("P1C004", "20261207")
        ' A rule ending 20261206, the day before the visit, is no longer in force, so nothing is
        ' asked and T1B is entered.
        Assert.Empty(PickStopped(host, "20261206"))
        Assert.Equal("T1B", P.Cell(host, 0, "코드"))
    End Sub

    <Fact>
    Public Sub TwoDrugsThatMustNotGoTogether_AreAskedAboutOnTheSecond()
        Dim host = P.Open("P1C005", "20261207")
        ' Gives T1A and T1B ingredient codes and seeds an active interaction pair naming T1B's
        ' ingredient first and T1A's second.
        Db.Exec("UPDATE ys SET ys_sungbun = '111101ATB' WHERE ys_code = 'T1A'; UPDATE ys SET ys_sungbun = '222201ATB' WHERE ys_code = 'T1B';" &
                "DELETE FROM tbjbd43 WHERE dur_cd_a = '222201ATB'; INSERT INTO tbjbd43 (dur_cd_a, dur_cd_b, adpt_type, adpt_fr_dt, adpt_to_dt) VALUES ('222201ATB', '111101ATB', '0', '20200101', '99991231')")
        Pick(host, "T1A")
        ' Only the second pick asks; answering Yes keeps T1B in row 1.
        Assert.Equal({"MessageBoxForm"}, Answering(Sub() Pick(host, "T1B"), Press("Yes")))
        Assert.Equal("T1B", P.Cell(host, 1, "코드"))
    End Sub

    <Fact>
    Public Sub ADrugToReport_WithTheSitesNarcoticsKey_TellsTheModuleCannotBeReached()
        Dim host = P.Open("P1C014", "20261207")
        ' Marks T1A's drug code Y1A in drugrequiredcheck with drc_etc2 '1'.
        Db.Exec("DELETE FROM drugrequiredcheck WHERE drc_edicd = 'Y1A'; INSERT INTO drugrequiredcheck (drc_edicd, drc_etc2) VALUES ('Y1A', '1')")
        Dim before = BaseListR.마약류투약내역조회(0)
        ' The site's narcotics entry is swapped for one with a test key and a loopback address,
        ' and put back in Finally.
        BaseListR.마약류투약내역조회(0) = New BaseListRecord.마약류투약Record With {.인증키 = "P1KEY", .IP주소 = "127.0.0.1"}
        Try
            ' The note the drug needs, then the report module (a plain stand-in, never reachable), asked for the
            ' prescribing doctor's own-use rule and again for the drug.
            Assert.Equal({"MessageBoxForm", "MessageBoxForm", "MessageBoxForm"}, Answering(Sub() Pick(host, "T1A"), Press("OK")))
        Finally
            BaseListR.마약류투약내역조회(0) = before
            Db.Exec("DELETE FROM drugrequiredcheck WHERE drc_edicd = 'Y1A'")
        End Try
    End Sub

    ''' <summary>Past outpatient days of a psychotropic ingredient (ys_sungbun 2481001TB) for the chart: (day, days).</summary>
    Friend Shared Sub PastDays(chart As String, ParamArray rows As (ymd As String, days As Integer)())
        ' One dd row per (day, days) pair, with dd_chongto holding the days, all for the code P1Z
        ' carrying ingredient 2481001TB; the chart is written into the SQL as given.
        Db.Exec($"DELETE FROM dd WHERE dd_chart = '{chart}'; DELETE FROM ys WHERE ys_code = 'P1Z'; INSERT INTO ys (ys_code, ys_myung, ys_sungbun) VALUES ('P1Z', '졸피뎀정', '2481001TB');" &
                String.Concat(rows.Select(Function(r) $"INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_gubun, dd_gupyeo, dd_ymd, dd_code, dd_chongto) VALUES ('01', '2', '{chart}', 'B', '0', '{r.ymd}', 'P1Z', {r.days});")))
    End Sub

    <Fact>
    Public Sub PsychotropicDaysPast214_ShowTheDayList_AndConfirmingLetsTheLineStand()
        Dim host = P.Open("P1C006", "20261207")
        ' 100 + 90 = 190 past days plus the 30 asked for makes 220, over 214, so the day list
        ' opens.
        PastDays("P1C006", ("20260801", 100), ("20261001", 90))
        Dim high As Boolean = True
        Assert.Equal({"frmEMRHYDayList"}, Answering(Sub() high = Screen(host).medDayMaxHigh(host.JR, 30, "2481001TB"), Press("확인")))
        ' Confirming the list with 확인 returns False, so the line is not marked.
        Assert.False(high)
    End Sub

    <Fact>
    Public Sub PsychotropicDaysOf214_ShowNothing_AndRefusingTheListMarksTheLine()
        Dim host = P.Open("P1C007", "20261207")
        ' 100 + 84 = 184 past days; adding 30 makes exactly 214, which opens nothing and returns
        ' False.
        PastDays("P1C007", ("20260801", 100), ("20261001", 84))
        Assert.Empty(Answering(Sub() Assert.False(Screen(host).medDayMaxHigh(host.JR, 30, "2481001TB")), Press("확인")))
        Dim high As Boolean = False
        ' 31 days makes 215, which opens the list; closing it without 확인 returns True.
        Answering(Sub() high = Screen(host).medDayMaxHigh(host.JR, 31, "2481001TB"), Sub(d) d.Close())
        Assert.True(high)
    End Sub

    <Fact>
    Public Sub ATypedCode_FillsItsOwnRow_AndLeavesNoCopyOfTheCodeBelow()
        Dim host = P.Open("P1C008", "20261207")
        Dim sv = Screen(host).PrescriptionSpread.Sheets("진료내역")
        ' The code is written straight into the cell, then cbSpray fills that row from it; row 1
        ' must stay empty.
        sv.Cells(0, sv.Columns("코드").Index).Value = "T1B"
        Assert.Equal("", Screen(host).cbSpray("T1B", 0, 0))
        Assert.Equal({"T1B", "시험주", ""}, {P.Cell(host, 0, "코드"), P.Cell(host, 0, "명칭"), P.Cell(host, 1, "코드")})
    End Sub

    <Fact>
    Public Sub ASavedLine_KeepsItsUnitPrice_AndShowsItOnReopening()
        Dim host = P.Open("P1C009", "20261208")
        Assert.True(P.Saved(host, "T1A", "T1B"))
        ' The month table matches the visit of 20261208; the two unit prices come back in jy_auto
        ' order.
        Assert.Equal("120|900", P.Rows("SELECT ROUND(jy_danga) FROM jy202612 WHERE jy_chart = 'P1C009' ORDER BY jy_auto"))
        Dim again = P.Reopen("P1C009", "20261208")
        Assert.Equal({"120", "900"}, {P.Cell(again, 0, "단가"), P.Cell(again, 1, "단가")})
    End Sub

    ''' <summary>A past visit (20261111) of the chart with one vaccination line (항 13, 목 77) whose vaccine has two rounds.</summary>
    Private Shared Sub PastVaccination(chart As String)
        ' Links P1V through its hcode and mcode (1377) to vaccine P1VAC, which has two rounds (01
        ' and 02), and seeds one past line on 20261111.
        Db.Exec("DELETE FROM ys WHERE ys_code = 'P1V'; DELETE FROM jk WHERE jk_code = 'P1V';" &
                "INSERT INTO ys (ys_code, ys_hcode, ys_mcode, ys_hmcode, ys_ilto, ys_haesu) VALUES ('P1V', '13', '77', '1377', 1, 1);" &
                "INSERT INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga, jk_ycode) VALUES ('P1V', '20200101', '시험백신', 5000, 'Y1V');" &
                "DELETE FROM kt WHERE kt_code = '1377'; INSERT INTO kt (kt_code, kt_myung, kt_kita) VALUES ('1377', '시험백신', 'P1VAC');" &
                "DELETE FROM irpckind WHERE vcncode = 'P1VAC'; INSERT INTO irpckind (vcncode, vcntime, vcntmename) VALUES ('P1VAC', '01', '1차'), ('P1VAC', '02', '2차');" &
                $"DELETE FROM dd WHERE dd_chart = '{chart}'; DELETE FROM yb WHERE yb_chart = '{chart}';" &
                "INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_gubun, dd_gupyeo, dd_ymd, dd_code, dd_chongto, dd_ilto, dd_haesu, dd_yuhyung, dd_dup, dd_seq, dd_mcseq) " &
                $"VALUES ('01', '2', '{chart}', 'B', '0', '20261111', 'P1V', 1, 1, 1, '01', 1, 1, 0)")
        ' The past visit falls in 202611, so that month's table has to exist alongside jy.
        P.Site("CREATE TABLE IF NOT EXISTS jy202611 LIKE jy")
    End Sub

    <Fact>
    Public Sub RepeatingAVaccination_AsksItsRound_WhichIsSavedWithTheLine()
        Dim host = P.Open("P1C010", "20261209")
        PastVaccination("P1C010")
        Dim p1 = Screen(host), sv = p1.PrescriptionSpread.Sheets("진료내역")
        ' HisRepeat is expected to replace "*6" in row 0 with the past P1V line.
        sv.Cells(0, sv.Columns("코드").Index).Value = "*6"
        ' As the 총 column's Enter does: the repeat, then the line's leaving (which reads the diagnosis panel back).
        Dim seen = Answering(Sub()
                                 Assert.True(p1.HisRepeat("*6", 1, ""))
                                 p1.LeaveRow(host.JR)
                             End Sub,
                             Sub(d)
                                 ' Index 1 picks the second round, "02", which is then shown in
                                 ' the line and saved.
                                 CType(d, ComPublic.frmYeChasu).com_Chasu.SelectedIndex = 1
                                 d.Close()
                             End Sub)
        Assert.Equal({"frmYeChasu"}, seen)
        Assert.Equal({"P1V", "02"}, {P.Cell(host, 0, "코드"), P.Cell(host, 0, "접종차수")})
        Assert.True(p1.JrSave(Nothing, Nothing, Nothing, host.JR, host.JS, host.JR.Ymd, host.JR.Jinchal, ""))
        ' The round is stored both in jy202612 and in yb for the chart.
        Assert.Equal("P1V,02", P.Rows("SELECT jy_yscode, jy_ybchasu FROM jy202612 WHERE jy_chart = 'P1C010'"))
        Db.Connect()
        Assert.Equal(1, My_SELECT(DbConnection, "SELECT 1 FROM yb WHERE yb_chart = 'P1C010' AND yb_chasu = '02' AND yb_yscode = 'P1V'", WSREC.DBDir).Rows.Count)
    End Sub

    ''' <summary>Adds the history panel's chosen past lines as its menu does (MultiSelectAddRows), with the list check on.</summary>
    Private Shared Function AddPast(host As ComPublicStart.MainForm, answer As Action(Of Form)) As List(Of String)
        ' Takes the last open form that hosts a history panel.
        Dim his = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Controls.OfType(Of ComPublic.frmHistorys).Any()).Controls.OfType(Of ComPublic.frmHistorys).First()
        Dim sheet = CType(his.Controls.Find("sprHistory", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        ' Keeps rows whose column-1 tag holds a ddRecord with CellGubun other than "1".
        Dim rows = Enumerable.Range(0, sheet.RowCount).Where(Function(r) TypeOf sheet.Cells(r, 1).Tag Is ddRecord AndAlso CType(sheet.Cells(r, 1).Tag, ddRecord).CellGubun <> "1").ToList()
        ' MultiSelectAddRows is private, so it is invoked by reflection with the chosen rows and
        ' "B".
        Dim run = Sub() his.GetType().GetMethod("MultiSelectAddRows", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(his, {rows, "B"})
        Dim before = WSREC.cs20_2_중복체크
        ' The list check is switched on for the call and restored in Finally.
        WSREC.cs20_2_중복체크 = True
        Try
            Return Answering(run, answer)
        Finally
            WSREC.cs20_2_중복체크 = before
        End Try
    End Function

    ''' <summary>A visit of the chart (yesterday, 20261209) whose lines were T1A and T1B, opened on 20261210 with T1A typed.</summary>
    Private Shared Function WithPastLines(chart As String) As ComPublicStart.MainForm
        ' Two past lines on 20261209 (T1A, T1B); T1A is picked on the new visit, so it is already
        ' on the sheet when the past lines are added.
        Db.Exec($"DELETE FROM dd WHERE dd_chart = '{chart}';" &
                "INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_gubun, dd_gupyeo, dd_ymd, dd_code, dd_myung, dd_chongto, dd_ilto, dd_haesu, dd_yuhyung, dd_jinchal, dd_dup, dd_seq, dd_mcseq) VALUES " &
                $"('01', '2', '{chart}', 'B', '0', '20261209', 'T1A', '시험정', 3, 1, 3, '01', '01', 1, 1, 0), ('01', '2', '{chart}', 'B', '0', '20261209', 'T1B', '시험주', 1, 2, 1, '01', '01', 2, 2, 0)")
        Dim host = P.Open(chart, "20261210")
        Pick(host, "T1A")
        Return host
    End Function

    <Fact>
    Public Sub PastLinesAddedTogether_ListTheCodeAlreadyOnTheSheet_AndLeaveItOutUnlessTicked()
        Dim host = WithPastLines("P1C011")
        ' The list names T1A; confirming without a tick leaves it out and adds only T1B.
        Assert.Equal({"FrmDuplicateChecking"}, AddPast(host, Press("확인")))
        Assert.Equal({"T1A", "T1B", ""}, {P.Cell(host, 0, "코드"), P.Cell(host, 1, "코드"), P.Cell(host, 2, "코드")})
    End Sub

    <Fact>
    Public Sub ATickedCodeGoesInAgain_AndClosingTheListWithoutOkAddsNone()
        Dim host = WithPastLines("P1C012")
        AddPast(host, Sub(d)
                          ' Ticking T1A before 확인 adds it again, so the sheet holds T1A, T1A, T1B.
                          CType(d.Controls.OfType(Of CheckedListBox).First(), CheckedListBox).SetItemChecked(0, True)
                          Press("확인")(d)
                      End Sub)
        Assert.Equal({"T1A", "T1A", "T1B"}, {P.Cell(host, 0, "코드"), P.Cell(host, 1, "코드"), P.Cell(host, 2, "코드")})
        Dim other = WithPastLines("P1C013")
        ' Closing the list instead of confirming adds neither past line.
        AddPast(other, Sub(d) d.Close())
        Assert.Equal({"T1A", ""}, {P.Cell(other, 0, "코드"), P.Cell(other, 1, "코드")})
    End Sub
End Class
