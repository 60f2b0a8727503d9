Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspVarSetup
Imports cspCalculateStructure.clsCalculateStructure

''' <summary>The visit calendar and its three-month strip as the host keeps them: the host's main window is Public_Main.</summary>
Public Class P3CalendarTests
    Public Class Host
        Public JR As jrRecord
        Public WJ As wjtRecord
        Public It As ittRecord
        Public mUsrR As New clsVarSetup.userRecord With {.ID = "cal1", .Name = "김의사", .aInsert = "1", .aDelete = "1"}
        Public PGNAME As String = "진료실"
        Public PJINCHAL As String = ""
        Public Hanbang As Boolean = False
        Public FromEntry As Boolean = False
        Public EMRSIGN As Integer = 0
        Public Weibgu As String = "2"
        Public txt_Chart As New TextBox
        Public txt_tdbTime As New TextBox With {.Text = "09:00"}
        Public txt_Yewe As New TextBox
        Public com_Jinchal As New Room
        Public frmJd_ib As Object
        Public Sub Clear_IB()
        End Sub
        Public Sub Clear_Sub()
        End Sub
        Public Sub Clear_Data()
        End Sub
    End Class
    Public Class Room
        Public SelectedValue As String = "01"
    End Class

    ''' <summary>March 2027 visits of the chart in the site database: each row is (day, weibgu, chojae, caltext).</summary>
    Private Shared Function Visits(chart As String, ParamArray rows As String()) As Host
        ' Connect first so DbConnection is open for the My_EXECUTE calls; site is the JinryoDir
        ' name with "01" appended, the same database that Column reads back from.
        Db.Connect()
        Dim site = WSREC.JinryoDir & "01"
        ' The March 2027 table is made with jr's layout if it is missing, and the chart's old rows
        ' are deleted so a rerun holds only the rows passed in.
        My_EXECUTE(DbConnection, $"CREATE TABLE IF NOT EXISTS jr202703 LIKE jr; DELETE FROM jr202703 WHERE jr_chart = '{chart}'", site)
        For Each r In rows
            ' Each row splits on "|": "03|2|1|I" gives day 03 (jr_ymd 20270303), weibgu 2, chojae
            ' 1 and caltext I, while "21|1|1|" still yields four fields with an empty caltext,
            ' because Split keeps the empty last field.
            Dim v = r.Split("|"c)
            ' Every inserted visit shares saup 01, yuhyung 11, jinchal P3C and jr_dc 0, so the
            ' deletion test can tell the cancelled day by its jr_dc changing to 1.
            My_EXECUTE(DbConnection, "INSERT INTO jr202703 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_chojae, jr_caltext, jr_dc) " &
                       $"VALUES ('01', '{v(1)}', '{chart}', '11', 'P3C', '{v(0)}', '202703{v(0)}', '{v(2)}', '{v(3)}', '0')", site)
        Next
        ' The gh row for 20270301 is the one the month test's red day 1 rests on; the doctor P3C
        ' is inserted only when absent, so repeated runs add no duplicate.
        Exec("DELETE FROM gh WHERE gh_ymd = '20270301'; INSERT INTO gh (gh_saup, gh_ymd) VALUES ('00', '20270301');" &
             "INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_saup, doctor_kwamok) SELECT 'P3C', '내과', '20200101', '', '01', '01' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM doctor WHERE doctor_code = 'P3C')")
        ' JR is the visit of 10 March 2027, the same day Calendar puts in DateSelector; its weibgu
        ' 2 matches the host's Weibgu.
        Dim h As New Host With {.JR = New jrRecord With {.Saup = "01", .Chart = chart, .Ymd = "20270310", .Weibgu = "2", .Yuhyung = "11", .Jinchal = "P3C", .Suname = "김달력",
            .Toyak = "0", .Chong = "0", .Bon = "0", .Chung = "0", .Bigub = "0", .Gyobu = "0", .Chongto = "0", .Gigan = "0", .teChongto = "0"}}
        h.txt_Chart.Text = chart
        Return h
    End Function

    ''' <summary>The calendar as the host sets it up, drawn for March 2027.</summary>
    Private Shared Function Calendar(h As Host) As ComPublic.frmCalendar
        ' The host goes in as Public_Main and the base names go in without a site suffix;
        ' DateSelector is set before CalendarSetting, so the month drawn is the one holding 10
        ' March 2027.
        Dim f As New ComPublic.frmCalendar With {.Public_Main = h, .DBNAME = WSREC.JinryoDir, .JRTABLE = "jr", .JITEM = "jinryo"}
        f.DateSelector.Value = #3/10/2027#
        f.CalendarSetting(h.JR.Jinchal, "")
        Return f
    End Function

    ''' <summary>Row and column of the day's cell in the month shown (its label cell is the one to its left).</summary>
    Private Shared Function Day(s As FarPoint.Win.Spread.SheetView, d As Integer) As (r As Integer, c As Integer)
        ' The month is laid out as six week rows and seven day columns at the even indexes 2 to
        ' 14, each with its label cell at c - 1. Cells in DarkGray belong to the neighbouring
        ' months and are skipped, so day 1 finds March 1 and not a greyed day from February or
        ' April.
        For r = 0 To 5
            For c = 2 To 14 Step 2
                ' Val of the value joined with "" turns an empty cell into 0, so a blank cell
                ' never matches any day from 1 upward.
                If s.Cells(r, c).ForeColor <> Color.DarkGray AndAlso Val(s.Cells(r, c).Value & "") = d Then Return (r, c)
            Next
        Next
        Throw New InvalidOperationException("no day " & d)
    End Function

    ''' <summary>
    ''' The named spread is searched for through every child control and its first sheet is taken;
    ''' when no control has the name, indexing the empty result throws.
    ''' </summary>
    Private Shared Function Sheet(f As Control, name As String) As FarPoint.Win.Spread.SheetView
        Return CType(f.Controls.Find(name, True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    ''' <summary>
    ''' Private instance methods of frmCalendar are called by name through reflection; the arguments
    ''' must match the parameter list, and an exception raised inside arrives wrapped in
    ''' TargetInvocationException.
    ''' </summary>
    Private Shared Sub Run(f As ComPublic.frmCalendar, method As String, ParamArray args As Object())
        GetType(ComPublic.frmCalendar).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, args)
    End Sub

    Private Shared Function Column(chart As String, col As String, day As String) As String
        ' Only the first cell of the first row is read, and joining it with "" turns a NULL column
        ' into "", which is what the flag tests compare against; a missing row throws.
        Return My_SELECT(DbConnection, $"SELECT {col} FROM jr202703 WHERE jr_chart = '{chart}' AND jr_ymd = '202703{day}'", WSREC.JinryoDir & "01").Rows(0)(0) & ""
    End Function

    ''' <summary>Selects the day in the month shown and clicks the calendar's menu item on it, answering its questions.</summary>
    Private Shared Function OnDay(f As ComPublic.frmCalendar, d As Integer, item As DevComponents.DotNetBar.BaseItem) As (r As Integer, c As Integer)
        Dim s = Sheet(f, "CalendarSpread"), cell = Day(s, d)
        ' The selection is cleared before the day's cell is added, so the clicked menu item acts
        ' on that single cell.
        s.ClearSelection() : s.AddSelection(cell.r, cell.c, 1, 1)
        P2BatchChamgoTests.Answering(Sub() item.RaiseClick())
        Return cell
    End Function

    <Fact>
    Public Sub Calendar_MonthShowsTheVisitsOfTheChart_OtherWardGreyed_HolidayRed()
        ' Day 3 is a first visit (chojae 1) with text I, day 10 is a follow-up with text P, day 21
        ' has weibgu 1 unlike the host's 2, and day 24 has no text.
        Dim s = Sheet(Calendar(Visits("P3C001", "03|2|1|I", "10|2|2|P", "21|1|1|", "24|2|2|")), "CalendarSpread")
        Dim d3 = Day(s, 3), d10 = Day(s, 10), d21 = Day(s, 21)
        ' Day 3's visit paints its cell black, while day 4, which has no visit, stays white.
        Assert.Equal(Color.Black.ToArgb(), s.Cells(d3.r, d3.c).BackColor.ToArgb())
        Assert.Equal("I", s.Cells(d3.r, d3.c - 1).Value & "")
        Assert.Equal("P", s.Cells(d10.r, d10.c - 1).Value & "")
        Assert.Equal(Color.White.ToArgb(), s.Cells(Day(s, 4).r, Day(s, 4).c).BackColor.ToArgb())
        ' The weibgu 1 visit on day 21 greys its label cell; FromOle reads &HE0E0E0 as an OLE
        ' colour value.
        Assert.Equal(ColorTranslator.FromOle(&HE0E0E0).ToArgb(), s.Cells(d21.r, d21.c - 1).BackColor.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), s.Cells(Day(s, 1).r, Day(s, 1).c).ForeColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Calendar_SwitchingFirstOrFollowUpWritesJrChojae_OfThatDayOnly()
        Dim h = Visits("P3C002", "10|2|2|", "11|2|2|")
        Dim f = Calendar(h)
        ' Switching 10 March to "1" rewrites only that day's jr_chojae from 2 to 1 and stamps
        ' jr_upuser with the host user's ID cal1; day 11 keeps its 2.
        Run(f, "ChojaeConv", "1", "20270310")
        Assert.Equal("1", Column("P3C002", "jr_chojae", "10"))
        Assert.Equal("cal1", Column("P3C002", "jr_upuser", "10"))
        Assert.Equal("2", Column("P3C002", "jr_chojae", "11"))
    End Sub

    <Fact>
    Public Sub Calendar_PowderedDrugAndInfectionFeeFlagsAreSetOnTheDaysVisitOnly()
        Dim h = Visits("P3C003", "10|2|2|", "11|2|2|")
        Dim f = Calendar(h)
        ' PulvChange gets the flag, saup, weibgu, chart, name, yuhyung, jinchal and day, and sets
        ' jr_pulv only on 10 March; day 11's column stays NULL, which Column reads as "".
        Run(f, "PulvChange", "1", "01", "2", "P3C003", "김달력", "11", "P3C", "20270310")
        ' JrUpdate takes a SET fragment as its last argument and applies it to the single row it
        ' names, here 11 March.
        Run(f, "JrUpdate", "01", "2", "P3C003", "11", "P3C", "20270311", "jr_etc25 = '1'")
        Assert.Equal("1", Column("P3C003", "jr_pulv", "10"))
        Assert.Equal("", Column("P3C003", "jr_pulv", "11"))
        Assert.Equal("1", Column("P3C003", "jr_etc25", "11"))
        Assert.Equal("", Column("P3C003", "jr_etc25", "10"))
    End Sub

    <Fact>
    Public Sub Calendar_DeletingADay_CancelsThatDaysVisit_ThroughTheHostsPrescriptionScreen()
        ' The returned host is not kept: MainForm below loads the patient itself, and only the
        ' inserted rows are needed.
        Visits("P3C005", "10|2|2|", "12|2|2|")
        ' Both visits get jr_kwamok 01, and the other March 2027 month tables are made in the site
        ' database with their base tables' layout when missing; ch202703 and la202703 go through
        ' Exec instead.
        My_EXECUTE(DbConnection, "UPDATE jr202703 SET jr_kwamok = '01' WHERE jr_chart = 'P3C005';" &
                   String.Concat({"jy", "js", "jc", "kb", "jn", "sy"}.Select(Function(t) $"CREATE TABLE IF NOT EXISTS {t}202703 LIKE {t};")), WSREC.JinryoDir & "01")
        Exec("CREATE TABLE IF NOT EXISTS ch202703 LIKE ch; CREATE TABLE IF NOT EXISTS la202703 LIKE la;")
        Dim host As New ComPublicStart.MainForm
        ' The patient is loaded under user cal1, which is the value expected in jr_dcuser after
        ' the deletion.
        host.LoadPatient("cal1", "P3C005", "20270310")
        Dim f = CType(host.Calendar(), ComPublic.frmCalendar)
        OnDay(f, 12, f.btn_DayDelete)
        ' A single CONCAT read checks both the cancel flag and the user: day 12 becomes "1|cal1",
        ' while day 10 keeps jr_dc 0.
        Assert.Equal("1|cal1", Column("P3C005", "CONCAT(jr_dc, '|', jr_dcuser)", "12"))
        Assert.Equal("0", Column("P3C005", "jr_dc", "10"))
    End Sub

    <Fact>
    Public Sub Calendar_WardFeeTypeChosenForADay_IsSavedAndShownInThatDaysTipOnReopening()
        Dim h = Visits("P3C006", "10|1|1|", "11|1|1|")
        ' Both the host and its visit are moved to weibgu 1, the same as the two inserted rows.
        h.Weibgu = "1" : h.JR.Weibgu = "1"
        ' The baselist row for code 3 is rewritten each run; the tip is expected to show its name
        ' without the space the stored name has.
        Exec("DELETE FROM baselist WHERE bl_gubun = '초재진' AND bl_code = '3'; INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('초재진', '3', 'ICU 평시')")
        ' The menu item writes chojae 3 on day 11 only, and day 10 keeps its 1, as the combined
        ' "3|1" read shows.
        Dim f = Calendar(h), d11 = OnDay(f, 11, f.btn_ChojaeG3)
        Assert.Equal("3|1", Column("P3C006", "jr_chojae", "11") & "|" & Column("P3C006", "jr_chojae", "10"))
        Dim tip As New FarPoint.Win.Spread.TextTipFetchEventArgs(Nothing, False, False, d11.r, d11.c)
        ' A second, newly built calendar produces the tip, so the text comes from the saved row
        ' and not from the first form's state; the event arguments point at day 11's cell and the
        ' sender is Nothing.
        Run(Calendar(h), "spr_Cal_TextTipFetch", Nothing, tip)
        Assert.Equal("초재진구분 : ICU평시", tip.TipText)
    End Sub

    <Fact>
    Public Sub CalendarList_StripMarksTheVisitDaysOfEachMonth_WithTheirText()
        Dim h = Visits("P3C004", "05|2|1|X")
        ' The strip is given a calendar drawn for the same host as Private_Main.
        Dim l As New ComPublic.frmCalendarList With {.Private_Main = Calendar(h), .DBNAME = WSREC.JinryoDir, .JITEM = "jinryo", .JRTABLE = "jr"}
        ' CalLoad takes a yyyyMM month; spr_Now draws that month and lbl_PreviousYM names the
        ' month before it as yyyy-MM, so 202703 gives 2027-02.
        l.CalLoad("202703")
        Dim s = Sheet(l, "spr_Now"), d5 = Day(s, 5)
        ' Day 5, the only visit, is pink with its caltext X in the label cell, while day 6 stays
        ' white.
        Assert.Equal(Color.FromArgb(255, 192, 192).ToArgb(), s.Cells(d5.r, d5.c).BackColor.ToArgb())
        Assert.Equal("X", s.Cells(d5.r, d5.c - 1).Value & "")
        Assert.Equal(Color.White.ToArgb(), s.Cells(Day(s, 6).r, Day(s, 6).c).BackColor.ToArgb())
        Assert.Equal("2027-02", l.Controls.Find("lbl_PreviousYM", True)(0).Text)
    End Sub
End Class
