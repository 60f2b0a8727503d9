Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports cspModCommon

' Windows Forms under Mono is not safe across test classes run side by side: the screens' tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Radiology reading entry (frmReading) as clsComPublic.PandokShow opens it, and its repositories.</summary>
Public Class P10ReadingTests
    ''' <summary>A visit of chart on 2026-12-01 with the given radiology exams (jy202612 of site 01).</summary>
    Private Shared Sub Visit(chart As String, ParamArray exams As String())
        ' Each run first deletes this chart's readings, gd09 rows and patient row, so reruns start
        ' from the same state. It then seeds the patient and doctor '01', whose name the saved
        ' reading is expected to carry (see the first test).
        Exec("CREATE TABLE IF NOT EXISTS ch202612 LIKE ch;" &
             $"DELETE FROM breport WHERE bre_chart = '{chart}'; DELETE FROM gd09 WHERE gd_chart = '{chart}';" &
             $"DELETE FROM wj WHERE wj_chart = '{chart}'; INSERT INTO wj (wj_chart, wj_suname, wj_birthday, wj_sex) VALUES ('{chart}', '홍길동', '19800515', 'M');" &
             "DELETE FROM doctor WHERE doctor_code = '01'; INSERT INTO doctor (doctor_code, doctor_myung, doctor_name, doctor_meonheo, doctor_kwamok, doctor_ymd, doctor_jungji, doctor_saup) VALUES ('01', '내과', '김의사', '12345', '01', '20200101', '', '01');")
        ' The visit rows live in the site database, WSREC.DBDir with "01" appended, not in the
        ' base database that Exec writes to. So these statements go through My_EXECUTE with that
        ' name.
        Dim site = WSREC.DBDir & "01"
        My_EXECUTE(DbConnection, $"CREATE TABLE IF NOT EXISTS jy202612 LIKE jy; DELETE FROM jy202612 WHERE jy_chart = '{chart}'", site)
        ' Each exam gets its own ys row and a jy row whose jy_dup counts from 1. Two exams
        ' therefore give two grid rows, as the partly-read test expects.
        For i = 0 To exams.Length - 1
            Exec($"DELETE FROM ys WHERE ys_code = '{exams(i)}'; INSERT INTO ys (ys_code, ys_myung, ys_yakgu) VALUES ('{exams(i)}', '촬영{i}', '1')")
            My_EXECUTE(DbConnection, "INSERT INTO jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dd, jy_yscode, jy_myung, jy_gu, jy_dup, jy_hcode, jy_dc) " &
                       $"VALUES (77, '01', '2', '{chart}', '04', '01', '20261201', '01', '{exams(i)}', '촬영{i}', '', {i + 1}, '10', '0')", site)
        Next
    End Sub

    ''' <summary>The screen loaded as PandokShow loads it.</summary>
    Private Shared Function Open(chart As String) As ComPublic.frmReading
        ' The user and the xrayR fields are filled before readingLoad, which reads them. A False
        ' return fails the test at once. The form is shown afterwards so its controls can be
        ' driven.
        Dim f As New ComPublic.frmReading
        f.mUsrR = New cspVarSetup.clsVarSetup.userRecord With {.ID = "tester", .Bu = "01", .Jinchal = "01"}
        f.xrayR.Saup = "01" : f.xrayR.Weibgu = "2" : f.xrayR.Chart = chart : f.xrayR.Yuhyung = "04"
        f.xrayR.Ymd = "20261201" : f.xrayR.Cymd = "20261201" : f.xrayR.Rymd = "20261201"
        f.xrayR.Jinchal = "01" : f.xrayR.PandokJinchal = "01" : f.xrayR.YeonNO = "" : f.xrayR.RTime = ""
        Assert.True(f.readingLoad())
        f.Show()
        Return f
    End Function

    ''' <summary>Types a reading for grid row `row` and confirms it, as the user does on the reading tab.</summary>
    Private Shared Sub Read(f As ComPublic.frmReading, row As Integer, text As String)
        ' The active row decides which exam the reading belongs to. PandokInput is given that
        ' row's name from column 검사명칭, then the text is typed and confirmed; writing to the
        ' database is left to Save.
        Grid(f).ActiveRowIndex = row
        f.PandokInput(CStr(Grid(f).Cells(row, Grid(f).Columns("검사명칭").Index).Value), "")
        DirectCast(f.Controls.Find("txt_Reading", True)(0), RichTextBox).Text = text
        DirectCast(f.Controls.Find("btn_sOK", True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' The grid is found by name through nested containers, because Find is called with True.
    ''' </summary>
    Private Shared Function Grid(f As ComPublic.frmReading) As FarPoint.Win.Spread.SheetView
        Return DirectCast(f.Controls.Find("sprReading", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    ''' <summary>
    ''' ReadingSave is not public, so it is reached by reflection. Its Boolean result is passed back
    ''' as the outcome of the save.
    ''' </summary>
    Private Shared Function Save(f As ComPublic.frmReading) As Boolean
        Return CBool(GetType(ComPublic.frmReading).GetMethod("ReadingSave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing))
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text. A query that returns no rows throws
    ''' instead of giving "".
    ''' </summary>
    Private Shared Function Value(sql As String) As String
        Return My_SELECT(DbConnection, sql, WSREC.DBDir).Rows(0)(0) & ""
    End Function

    <Fact>
    Public Sub Save_WritesTheReadingAndShowsItOnReopening()
        ' Connect must come first so that DbConnection and WSREC.DBDir are set before Visit builds
        ' the site name.
        Connect()
        Visit("P10T01", "G2101")
        Dim f = Open("P10T01")
        Read(f, 0, "흉부 정상 소견")
        Assert.True(Save(f))
        Assert.Equal("흉부 정상 소견", Value("SELECT bre_result FROM breport WHERE bre_chart = 'P10T01' AND bre_dc <> '1'"))
        Assert.Equal("01|김의사", Value("SELECT CONCAT(bre_pandokjinchal, '|', bre_docname) FROM breport WHERE bre_chart = 'P10T01'"))
        ' With the only exam read, gd_okchk becomes '2'. Compare '1' when one of two exams is
        ' read.
        Assert.Equal("2", Value("SELECT gd_okchk FROM gd09 WHERE gd_chart = 'P10T01'"))
        ' A second form loads from the database, so the Readings column proves the text was stored
        ' and not just kept on the first form.
        Dim again = Open("P10T01")
        With Grid(again)
            Assert.Equal("흉부 정상 소견", .Cells(0, .Columns("Readings").Index).Value & "")
        End With
    End Sub

    <Fact>
    Public Sub Save_WithOneOfTwoExamsRead_MarksTheOrderPartlyRead()
        Connect()
        Visit("P10T02", "G2102", "G2202")
        Dim f = Open("P10T02")
        ' Reading only row 1 of the two rows leaves one breport row and gd09 at gd_chk '0',
        ' gd_okchk '1'.
        Assert.Equal(2, Grid(f).RowCount)
        Read(f, 1, "복부 이상 없음")
        Assert.True(Save(f))
        Assert.Equal("1", Value("SELECT COUNT(*) FROM breport WHERE bre_chart = 'P10T02'"))
        Assert.Equal("0|1", Value("SELECT CONCAT(gd_chk, '|', gd_okchk) FROM gd09 WHERE gd_chart = 'P10T02'"))
    End Sub

    <Fact>
    Public Sub GetNum_KeepsTheVisitsNumberOnceGiven()
        Connect()
        Visit("P10T03", "G2103")
        Dim f = Open("P10T03")
        Read(f, 0, "판독")
        Assert.True(Save(f))
        ' The save assigns bre_num. GetNum for the same visit must return that stored number, not
        ' a new one.
        Dim num = Value("SELECT bre_num FROM breport WHERE bre_chart = 'P10T03'")
        Assert.NotEqual("", num)
        Assert.Equal(num, ComPublic.BReportRepository.GetNum(f.xrayR))
    End Sub
End Class
