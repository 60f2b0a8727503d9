Imports Xunit
Imports cspModCommon
Imports FarPoint.Win.Spread
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>frmVital (vital signs by time) opened as the ward host opens it; builds with the nursing notes it saves to; and
''' frmInsulinData, whose glucose readings go to the same vital signs.</summary>
Public Class P8VitalSignTests
    Implements IDisposable
    ''' <summary>
    ''' Screens opened by Vital and Insulin in the current test. Tests reach the first screen they
    ''' opened through Opened(0), so this list must be filled in opening order.
    ''' </summary>
    Private ReadOnly Opened As New List(Of Control)

    ''' <summary>
    ''' Disposes each screen the test opened. xUnit calls Dispose after every test, and the list
    ''' belongs to the instance, so every test starts with an empty list.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each c In Opened
            c.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' User passed to every screen, with insert, update and delete rights set to "1". Its ID "n8v"
    ''' is the value the asserts expect in vs_username, vs_upuser, vs_dcuser and is_inuser.
    ''' </summary>
    Private Shared ReadOnly Nurse As New cspVarSetup.clsVarSetup.userRecord With {.ID = "n8v", .Name = "간호사", .aInsert = "1", .aUpdate = "1", .aDelete = "1"}

    ''' <summary>
    ''' Opens frmVital for the given chart and day, as the ward host does. The admission day
    ''' "20261201" matches what VsRow writes to vs_ibymd. The patient name passed here is what the
    ''' first test later expects in ntpr_suname. mSearch fills the entry and history grids before
    ''' the screen is returned.
    ''' </summary>
    Private Function Vital(chart As String, ymd As String) As ComPublic.frmVital
        Db.Connect()
        Dim v As New ComPublic.frmVital
        v.Environment_Setting(Nurse, 0, "0", "01", ymd, chart, "바환자", "11", "01", "20261201", "W1", "60", "M", "병동기록지")
        v.mSearch()
        Opened.Add(v)
        Return v
    End Function

    ''' <summary>A control of the screen by its field (the series boxes and dates have no Name).</summary>
    Private Shared Function Find(c As Control, name As String) As Object
        ' Reads a property of frmVital by reflection, public or not, instead of searching Controls
        ' by Name. The result is Object, so callers use late-bound members such as .Checked and
        ' .Value. An unknown name makes GetProperty return Nothing, and GetValue then throws.
        Return GetType(ComPublic.frmVital).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(c)
    End Function

    Private Shared Function Grid(c As Control, name As String) As SheetView
        ' Every grid the tests use is the first sheet of its spread.
        Return CType(Find(c, name), FpSpread).Sheets(0)
    End Function

    ''' <summary>Types a row: "시간=08:00;혈압고=130;...".</summary>
    Private Shared Sub Put(s As SheetView, row As Integer, cells As String)
        ' Splits "column=value" pairs on ';' and then '=', and looks up each column by its key. A
        ' value that itself contains ';' or '=' would be cut short. Values go straight into the
        ' cells, so no edit events fire; the BMI test types through the editor for that reason.
        For Each kv In cells.Split(";"c)
            Dim p = kv.Split("="c)
            s.Cells(row, s.Columns(p(0)).Index).Value = p(1)
        Next
    End Sub

    Private Shared Function Cell(s As SheetView, row As Integer, col As String) As String
        ' Appending "" turns an empty (Nothing) cell into "", so blank cells compare equal to "".
        Return s.Cells(row, s.Columns(col).Index).Value & ""
    End Function

    Private Shared Sub VsRow(chart As String, ymd As String, time As String, hulap2 As String, maekbak As String, Optional dc As String = "0")
        ' Inserts a reading straight into vs with a four-digit time such as "0800", the same form
        ' the screen saves. dc "1" marks a deleted row, and the history test expects such a row to
        ' be left out.
        Db.Exec("INSERT INTO vs (vs_chart, vs_ibymd, vs_ymd, vs_time, vs_hulap2, vs_maekbak, vs_nurse, vs_username, vs_dc) VALUES " &
                $"('{chart}', '20261201', '{ymd}', '{time}', '{hulap2}', '{maekbak}', '간호사', 'n8v', '{dc}')")
    End Sub

    Private Shared Function Rows(sql As String) As DataTable
        Db.Connect()
        ' Connects first, so the helper also works before any screen has been opened.
        Return My_SELECT(DbConnection, sql, WSREC.DBDir)
    End Function

    Private Shared Sub Clean(chart As String)
        ' Removes the chart's readings and its TPR row, so each test starts with no vs or nstpr
        ' data for its chart.
        Db.Exec($"DELETE FROM vs WHERE vs_chart = '{chart}'; DELETE FROM nstpr WHERE ntpr_chart = '{chart}'")
    End Sub

    ''' <summary>
    ''' Three rows typed on an empty day and saved, then checked in vs and nstpr and on a freshly
    ''' opened screen.
    ''' </summary>
    <Fact>
    Public Sub Vital_SavesTheEnteredRows_FillsTheDaysTprRow_AndShowsThemAgainOnReopening()
        Clean("P8VS01")
        Dim s = Grid(Vital("P8VS01", "20261214"), "sprVital")
        Put(s, 0, "시간=08:00;혈압고=130;혈압저=80;맥박=72;체온=36.5")
        ' Row 1 holds only a time and BST. The save stores BST as vs_glucose and leaves vs_hulap2
        ' blank.
        Put(s, 1, "시간=14:00;BST=140")
        Put(s, 2, "시간=18:00;혈압고=120;비고=수면")
        ' Opened(0) is the screen Vital just opened. mSave is called directly instead of through a
        ' button.
        CType(Opened(0), ComPublic.frmVital).mSave(True)

        Dim r = Rows("SELECT vs_time, vs_hulap2, vs_glucose, vs_nurse, vs_username, vs_ibymd, vs_dc FROM vs WHERE vs_chart = 'P8VS01' ORDER BY vs_time")
        ' Times lose their colon. Unset readings come back as "" because DBNull turns into an
        ' empty string in Join. Every row carries the Nurse name and ID, the admission day and dc
        ' "0".
        Assert.Equal({"0800|130||간호사|n8v|20261201|0", "1400||140|간호사|n8v|20261201|0", "1800|120||간호사|n8v|20261201|0"},
                     r.Rows.Cast(Of DataRow).Select(Function(x) String.Join("|", x.ItemArray)).ToArray())
        ' the vital readings take slots 1, 2 in time order; the glucose-only entry takes glucose slot 1 with its own time
        Dim t = Rows("SELECT ntpr_bphigh1, ntpr_bphigh2, ntpr_vstime2, ntpr_glucose1, ntpr_glucosetime1, ntpr_ibterm, ntpr_suname FROM nstpr WHERE ntpr_chart = 'P8VS01'")
        ' 130 comes from the 08:00 row and 120 from the 18:00 row. The glucose-only row is left
        ' out of the vital slots. ntpr_suname takes the patient name given to Environment_Setting.
        Assert.Equal("130|120|1800|140|1400|14|바환자", String.Join("|", t.Rows(0).ItemArray))

        ' A second screen reads everything back from the database. Times show with the colon
        ' again, and text such as 비고 survives.
        Dim again = Grid(Vital("P8VS01", "20261214"), "sprVital")
        Assert.Equal("08:00|130|36.5", Cell(again, 0, "시간") & "|" & Cell(again, 0, "혈압고") & "|" & Cell(again, 0, "체온"))
        Assert.Equal("18:00|수면", Cell(again, 2, "시간") & "|" & Cell(again, 2, "비고"))
    End Sub

    ''' <summary>
    ''' Four stored readings fill rows 0 to 3, so row 4 is the first free row. Editing row 0 and
    ''' typing row 4 must give one update and one insert.
    ''' </summary>
    <Fact>
    Public Sub Vital_SavingAShownRowAgain_UpdatesItInPlace_AndTheTprRowKeepsOnlyTheFirstFourReadings()
        Clean("P8VS02")
        For Each tm In {"0600", "0900", "1200", "1500"}
            VsRow("P8VS02", "20261214", tm, "110", "70")
        Next
        Dim v = Vital("P8VS02", "20261214")
        Dim s = Grid(v, "sprVital")
        Put(s, 0, "혈압고=150")
        Put(s, 4, "시간=21:00;혈압고=90")
        v.mSave(True)

        ' Only rows not marked deleted are counted. Five means the edit replaced the 06:00 row in
        ' place instead of adding a sixth live reading.
        Dim r = Rows("SELECT vs_time, vs_hulap2, vs_upuser FROM vs WHERE vs_chart = 'P8VS02' AND vs_dc <> '1' ORDER BY vs_time")
        Assert.Equal(5, r.Rows.Count)
        ' vs_upuser is set only on the edited row. The new 21:00 row's empty vs_upuser reads as
        ' "".
        Assert.Equal("0600|150|n8v", String.Join("|", r.Rows(0).ItemArray))
        Assert.Equal("2100|90|", String.Join("|", r.Rows(4).ItemArray))
        ' the fifth reading of the day does not reach the TPR sheet
        Dim t = Rows("SELECT ntpr_bphigh1, ntpr_bphigh4, ntpr_vstime4 FROM nstpr WHERE ntpr_chart = 'P8VS02'")
        ' Ordered by time, the readings are 06:00, 09:00, 12:00, 15:00 and 21:00. Slot 1 shows the
        ' edited 150, and slot 4 holds the 15:00 reading of 110 at time 1500.
        Assert.Equal("150|110|1500", String.Join("|", t.Rows(0).ItemArray))
    End Sub

    ''' <summary>
    ''' Worked example: 70 / (1.75 × 1.75) = 70 / 3.0625 ≈ 22.86, which is expected as "22.9", one
    ''' decimal.
    ''' </summary>
    <Fact>
    Public Sub Vital_TypingWeightAndHeight_FillsTheBmi_WhichIsSavedWithTheRow()
        Clean("P8VS08")
        Dim v = Vital("P8VS08", "20261214")
        ' The screen is put on a shown form so the grid has a window in which BeginEdit can create
        ' an editing control.
        Dim f As New Form
        f.Controls.Add(v)
        f.Show()
        Try
            ' The spread holds a DataGridView child. Weight and height are typed through it, not
            ' set with Put, so the BMI comes from the grid's end-of-edit handling. The spread's
            ' column index is used for the DataGridView too, so both share one column order.
            Dim s = Grid(v, "sprVital"), g = CType(Find(v, "sprVital"), FpSpread).Controls.OfType(Of DataGridView)().First()
            Put(s, 0, "시간=09:00")
            For Each kv In {"체중=70", "신장=175"}
                g.CurrentCell = g(s.Columns(kv.Split("="c)(0)).Index, 0)
                g.BeginEdit(True)
                g.EditingControl.Text = kv.Split("="c)(1)
                g.EndEdit()
            Next
            Assert.Equal("22.9", Cell(s, 0, "BMI"))
            v.mSave(True)
            Assert.Equal("0900|70|175|22.9", String.Join("|", Rows("SELECT vs_time, vs_weight, vs_height, vs_bmi FROM vs WHERE vs_chart = 'P8VS08'").Rows(0).ItemArray))
        Finally
            ' The screen is taken off the form before the form is disposed, because disposing a
            ' form disposes its child controls, and Opened disposes the screen later.
            f.Controls.Remove(v)
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Four readings over two days, one of them marked deleted. The 22:00 row with dc "1" is left
    ''' out, so three rows remain: the later day's 20:00 and 08:00, then the earlier day's 08:00.
    ''' The date shows only on the first row of each day.
    ''' </summary>
    <Fact>
    Public Sub Vital_History_ListsTheDaysNewestFirst_DateOnTheFirstRowOfEachDay_LeavingOutDeletedRows()
        Clean("P8VS03")
        VsRow("P8VS03", "20261212", "0800", "120", "70")
        VsRow("P8VS03", "20261213", "0800", "125", "71")
        VsRow("P8VS03", "20261213", "2000", "135", "75")
        VsRow("P8VS03", "20261213", "2200", "999", "99", dc:="1")
        Dim h = Grid(Vital("P8VS03", "20261214"), "sprVitalHis")
        Assert.Equal(3, h.RowCount)
        Assert.Equal({"2026-12-13|20:00|135", "|08:00|125", "2026-12-12|08:00|120"},
                     Enumerable.Range(0, 3).Select(Function(i) Cell(h, i, "일자") & "|" & Cell(h, i, "시간") & "|" & Cell(h, i, "혈압고")).ToArray())
    End Sub

    ''' <summary>
    ''' The VSS rows of baselist give the normal limits for systolic pressure (90 to 140) and pulse
    ''' (60 to 100). They are replaced here and removed in Finally, so other tests see no limits.
    ''' </summary>
    <Fact>
    Public Sub Vital_ReadingsOutsideTheNormalRange_ShowRedAboveAndBlueBelow()
        Clean("P8VS04")
        Db.Exec("DELETE FROM baselist WHERE bl_gubun = 'VSS'; INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES " &
                "('VSS', 'BloodPressureHighMin', '90'), ('VSS', 'BloodPressureHighMax', '140'), ('VSS', 'PulseMin', '60'), ('VSS', 'PulseMax', '100')")
        Try
            ' 150 is above the 140 maximum, so it shows red. Pulse 50 is below the 60 minimum, so
            ' it shows blue.
            VsRow("P8VS04", "20261214", "0800", "150", "50")
            ' Readings exactly at the limits, 140 and 60, stay black, so the limits themselves
            ' count as normal.
            VsRow("P8VS04", "20261214", "0900", "140", "60")
            Dim s = Grid(Vital("P8VS04", "20261214"), "sprVital")
            Assert.Equal(Color.Red, s.Cells(0, s.Columns("혈압고").Index).ForeColor)
            Assert.Equal(Color.Blue, s.Cells(0, s.Columns("맥박").Index).ForeColor)
            Assert.Equal(Color.Black, s.Cells(1, s.Columns("혈압고").Index).ForeColor)
            Assert.Equal(Color.Black, s.Cells(1, s.Columns("맥박").Index).ForeColor)
        Finally
            Db.Exec("DELETE FROM baselist WHERE bl_gubun = 'VSS'")
        End Try
    End Sub

    ''' <summary>
    ''' Two readings on two days, drawn after checking series boxes and setting a date range that
    ''' covers both.
    ''' </summary>
    <Fact>
    Public Sub Vital_Graph_DrawsTheCheckedSeriesOnly_OnePointEachReading()
        Clean("P8VS05")
        VsRow("P8VS05", "20261213", "0800", "120", "70")
        VsRow("P8VS05", "20261214", "0800", "130", "")
        Dim v = Vital("P8VS05", "20261214")
        ' The loop covers the fourteen boxes SeriesCheck0 to SeriesCheck13 and checks only the
        ' first two. The chart is expected to show three series for those two boxes.
        For i = 0 To 13
            Find(v, "SeriesCheck" & i).Checked = (i <= 1)
        Next
        Find(v, "dtiSymd").Value = New Date(2026, 12, 1)
        Find(v, "EndDateInput").Value = New Date(2026, 12, 31)
        ' The chart is drawn only by clicking btnChtSearch, after the range dates are set.
        CType(Find(v, "btnChtSearch"), Button).PerformClick()
        Dim c = CType(Find(v, "chtVital"), Chart)
        Assert.Equal({"혈압(고)", "혈압(저)", "맥박"}, c.Series.Select(Function(x) x.Name).ToArray())
        ' One point per reading, in date order: 120 on the earlier day, 130 on the later one.
        Assert.Equal({120.0, 130.0}, c.Series("혈압(고)").Points.Select(Function(p) p.YValues(0)).ToArray())
        ' a blank reading is a 0 point without a label
        Assert.False(c.Series("맥박").Points(1).IsValueShownAsLabel)
    End Sub

    ''' <summary>
    ''' NsDelete acts on one chart, admission and day. It marks that day's rows deleted with the
    ''' user and a 14-character stamp, and blanks the day's TPR readings, while other days stay
    ''' untouched.
    ''' </summary>
    <Fact>
    Public Sub Vital_NsDelete_MarksTheDaysRowsDeleted_AndBlanksTheTprReadings()
        Clean("P8VS06")
        Dim v = Vital("P8VS06", "20261214")
        Put(Grid(v, "sprVital"), 0, "시간=08:00;혈압고=130;맥박=72")
        v.mSave(True)
        ' This earlier-day row is added after the save, so it has no TPR share, and NsDelete must
        ' leave it live with dc "0" and an empty vs_dcdate.
        VsRow("P8VS06", "20261213", "0800", "120", "70")
        Assert.True(v.NsDelete("P8VS06", "20261201", "20261214", "n8v", "0"))
        Dim r = Rows("SELECT vs_ymd, vs_dc, vs_dcuser, LENGTH(vs_dcdate) FROM vs WHERE vs_chart = 'P8VS06' ORDER BY vs_ymd")
        Assert.Equal({"20261213|0||0", "20261214|1|n8v|14"}, r.Rows.Cast(Of DataRow).Select(Function(x) String.Join("|", x.ItemArray)).ToArray())
        Dim t = Rows("SELECT ntpr_bphigh1, ntpr_pulse1, ntpr_vstime1 FROM nstpr WHERE ntpr_chart = 'P8VS06'")
        ' The saved 130, 72 and 08:00 in slot 1 all read back blank.
        Assert.Equal("||", String.Join("|", t.Rows(0).ItemArray))
    End Sub

    ''' <summary>
    ''' GetVitalText is private and is called by reflection. The test sets the active cell and puts
    ''' the grid in CellContextMenu.Tag first, so the method reads row 0 of that grid.
    ''' </summary>
    <Fact>
    Public Sub Vital_RowText_CopiedAndSavedAsANursingNote_ListsTheFilledColumns()
        Clean("P8VS07")
        Db.Exec("DELETE FROM ns WHERE ns_chart = 'P8VS07'")
        Dim v = Vital("P8VS07", "20261214")
        Dim s = Grid(v, "sprVital")
        Put(s, 0, "시간=08:00;혈압고=130;맥박=72;비고=안정")
        s.SetActiveCell(0, 0)
        Find(v, "CellContextMenu").Tag = Find(v, "sprVital")
        Dim text = CStr(GetType(ComPublic.frmVital).GetMethod("GetVitalText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v, Nothing))
        ' Only filled reading columns appear, each as "[header]: value" joined by CRLF. The time
        ' is not listed, and 혈압고 appears under its header 혈압(고).
        Assert.Equal("[혈압(고)]: 130" & vbCrLf & "[맥박]: 72" & vbCrLf & "[비고]: 안정", text)
        ' the menu item 간호기록으로저장, once confirmed, hands it to the nursing records; a row without its day takes the screen's
        WSREC.GanhoDESC = False
        P2BatchChamgoTests.Answering(Sub() CType(Find(v, "간호기록으로저장"), ToolStripMenuItem).PerformClick())
        ' The note takes the screen's day, the row's time without colon, and the text built above
        ' in ns_neyong2.
        Assert.Equal("20261214|0800|" & text, String.Join("|", Rows("SELECT ns_ymd, ns_time, ns_neyong2 FROM ns WHERE ns_chart = 'P8VS07'").Rows(0).ItemArray))
    End Sub

    ''' <summary>
    ''' Row 1 of the history grid has an empty 일자 cell, yet the note must still get the day the row
    ''' belongs to.
    ''' </summary>
    <Fact>
    Public Sub Vital_AHistoryRowSavedAsANursingNote_TakesTheDateOfItsDay()
        Clean("P8VS09")
        Db.Exec("DELETE FROM ns WHERE ns_chart = 'P8VS09'")
        VsRow("P8VS09", "20261212", "0800", "120", "70")
        VsRow("P8VS09", "20261212", "2000", "135", "75")
        Dim v = Vital("P8VS09", "20261214")
        ' the morning reading of the 12th, listed under the evening one, whose row shows the date
        Grid(v, "sprVitalHis").SetActiveCell(1, 0)
        Find(v, "CellContextMenu").Tag = Find(v, "sprVitalHis")
        WSREC.GanhoDESC = False
        P2BatchChamgoTests.Answering(Sub() CType(Find(v, "간호기록으로저장"), ToolStripMenuItem).PerformClick())
        Assert.Equal("20261212|0800", String.Join("|", Rows("SELECT ns_ymd, ns_time FROM ns WHERE ns_chart = 'P8VS09'").Rows(0).ItemArray))
    End Sub

    ''' <summary>frmInsulinData (insulin doses and glucose readings) opened as the ward host opens it.</summary>
    Private Function Insulin(chart As String) As ComPublic.frmInsulinData
        ' Before opening the screen, ensures a jy202612 table exists with the structure of jy, in
        ' the database named by WSREC.JinryoDir & "01".
        Db.Connect()
        My_EXECUTE(DbConnection, "CREATE TABLE IF NOT EXISTS jy202612 LIKE jy", WSREC.JinryoDir & "01")
        Dim d As New ComPublic.frmInsulinData
        ' Opens the screen for the given chart on the 14th, with "20261201" as the admission day.
        ' ListLoad then fills the grids, and the screen is kept in Opened for disposal.
        d.FirstSetting(Nurse, "01", chart, "20261214", "사환자", "11", "01", "20261201", "W1", "60", "F", 0, "0", "")
        d.ListLoad()
        Opened.Add(d)
        Return d
    End Function

    ''' <summary>A grid of the insulin screen by its control name.</summary>
    Private Shared Function Named(c As Control, name As String) As SheetView
        ' Finds the spread by its Name anywhere in the control tree. The (0) index throws if no
        ' control has that name.
        Return CType(c.Controls.Find(name, True)(0), FpSpread).Sheets(0)
    End Function

    Private Shared Sub Click(c As Control, name As String)
        CType(c.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function Row(sql As String) As String
        Dim t = Rows(sql)
        ' "(none)" stands in for an empty result, so a failing assert shows it instead of an index
        ' exception on Rows(0).
        Return If(t.Rows.Count = 0, "(none)", String.Join("|", t.Rows(0).ItemArray))
    End Function

    ''' <summary>
    ''' One dose with a reading is saved, then checked in three tables and on a reopened screen.
    ''' </summary>
    <Fact>
    Public Sub InsulinData_SavesAnEnteredDose_WithItsGlucoseOnTheVitalsAndTpr_AndShowsItAgainOnReopening()
        Db.Exec("DELETE FROM insulin WHERE is_chart = 'P8IN01'; DELETE FROM vs WHERE vs_chart = 'P8IN01'; DELETE FROM nstpr WHERE ntpr_chart = 'P8IN01'")
        Dim s = Named(Insulin("P8IN01"), "sprInsulin")
        For Each kv In {"시간=07:00", "Blood=140", "코드=INS02", "명칭=란투스", "용량=10", "부위=5"}
            s.Cells(0, s.Columns(kv.Split("="c)(0)).Index).Value = kv.Split("="c)(1)
        Next
        ' Opened(0) is the insulin screen just opened.
        Click(Opened(0), "btnSave")
        Assert.Equal("20261214|0700|140|INS02|란투스|10|5|n8v|0", Row("SELECT is_ymd, is_time, is_blood, is_yscode, is_myung, is_volume, is_part, is_inuser, is_dc FROM insulin WHERE is_chart = 'P8IN01'"))
        ' The Blood cell becomes vs_glucose on a reading with the same time.
        Assert.Equal("0700|140", Row("SELECT vs_time, vs_glucose FROM vs WHERE vs_chart = 'P8IN01' AND vs_dc <> '1'"))
        ' The dose fills insulin slot 1 with time, name and volume, and the reading fills glucose
        ' slot 1.
        Assert.Equal("0700|란투스|10|0700|140", Row("SELECT ntpr_insulintime1, ntpr_ninsulin1, ntpr_insulin1, ntpr_glucosetime1, ntpr_glucose1 FROM nstpr WHERE ntpr_chart = 'P8IN01'"))
        ' In the reopened screen's history, row 0 is the day's date row and the dose sits on row 1
        ' below it.
        Dim h = Named(Insulin("P8IN01"), "sprInsulinHistory")
        Assert.Equal("2026-12-14", h.Cells(0, 0).Value & "")
        Assert.Equal("07:00|INS02|10|5", $"{h.Cells(1, h.Columns("시간").Index).Value}|{h.Cells(1, h.Columns("코드").Index).Value}|{h.Cells(1, h.Columns("용량").Index).Value}|{h.Cells(1, h.Columns("부위").Index).Value}")
    End Sub

    ''' <summary>
    ''' Two doses on one day. COUNT shows the day keeps a single nstpr row, and MIN only reads that
    ''' row's slots in one query. The 07:00 dose takes slot 1 and the 17:00 dose takes slot 2.
    ''' </summary>
    <Fact>
    Public Sub InsulinData_TwoDosesOfADay_GoToTheDaysOneTprRow_InTheFirstTwoSlots()
        Db.Exec("DELETE FROM insulin WHERE is_chart = 'P8IN05'; DELETE FROM vs WHERE vs_chart = 'P8IN05'; DELETE FROM nstpr WHERE ntpr_chart = 'P8IN05'")
        Dim s = Named(Insulin("P8IN05"), "sprInsulin")
        For Each r In {0, 1}
            For Each kv In {If(r = 0, "시간=07:00", "시간=17:00"), If(r = 0, "Blood=140", "Blood=210"), "코드=INS02", "명칭=란투스", If(r = 0, "용량=10", "용량=6"), "부위=5"}
                s.Cells(r, s.Columns(kv.Split("="c)(0)).Index).Value = kv.Split("="c)(1)
            Next
        Next
        Click(Opened(0), "btnSave")
        Assert.Equal("1|0700|10|140|1700|6|210", Row("SELECT COUNT(*), MIN(ntpr_insulintime1), MIN(ntpr_insulin1), MIN(ntpr_glucose1), " &
                                                   "MIN(ntpr_insulintime2), MIN(ntpr_insulin2), MIN(ntpr_glucose2) FROM nstpr WHERE ntpr_chart = 'P8IN05'"))
    End Sub

    ''' <summary>
    ''' Needs a shown form so BeginEdit creates the ComboBox editor. Dropping the 부위 list down and
    ''' closing it again is expected to move the active cell to 메모.
    ''' </summary>
    <Fact>
    Public Sub InsulinData_ClosingTheSiteList_MovesOnToTheMemo()
        Dim d = Insulin("P8IN04")
        Using f As New Form
            f.Controls.Add(d)
            f.Show()
            Dim s = Named(d, "sprInsulin"), g = d.Controls.Find("sprInsulin", True)(0).Controls.OfType(Of DataGridView)().First()
            g.CurrentCell = g(s.Columns("부위").Index, 0)
            g.BeginEdit(True)
            Dim list = CType(g.EditingControl, ComboBox)
            list.DroppedDown = True
            list.DroppedDown = False
            Assert.Equal(s.Columns("메모").Index, s.ActiveColumnIndex)
            f.Controls.Remove(d)
        End Using
    End Sub

    ''' <summary>
    ''' Both rows are saved through a prompt. Only the row with 부위 36 reaches the insulin table; the
    ''' row with 65 is left out.
    ''' </summary>
    <Fact>
    Public Sub InsulinData_ARowWithoutItsSite_IsLeftOut_WhenTheNurseSavesTheRestAnyway()
        Db.Exec("DELETE FROM insulin WHERE is_chart = 'P8IN02'")
        Dim d = Insulin("P8IN02")
        Dim s = Named(d, "sprInsulin")
        For Each r In {0, 1}
            s.Cells(r, s.Columns("시간").Index).Value = If(r = 0, "08:00", "12:00")
            s.Cells(r, s.Columns("코드").Index).Value = "INS01"
            s.Cells(r, s.Columns("용량").Index).Value = "4"
        Next
        s.Cells(0, s.Columns("부위").Index).Value = "65"
        s.Cells(1, s.Columns("부위").Index).Value = "36"
        P2BatchChamgoTests.Answering(Sub() Click(d, "btnSave"))
        Assert.Equal("1200|36", Row("SELECT GROUP_CONCAT(is_time), GROUP_CONCAT(is_part) FROM insulin WHERE is_chart = 'P8IN02'"))
    End Sub

    ''' <summary>
    ''' Frequent times live in baselist group '12', seeded here with "1130". 21:30 is registered
    ''' twice. The reopened list must show each time once, sorted, with a colon.
    ''' </summary>
    <Fact>
    Public Sub InsulinData_FrequentTimes_AreRegisteredOnceEach_AndListedInTimeOrder()
        Db.Exec("DELETE FROM baselist WHERE bl_gubun = '12'; INSERT INTO baselist (bl_gubun, bl_code) VALUES ('12', '1130')")
        Dim d = Insulin("P8IN03")
        Using f As New Form
            f.Controls.Add(d)
            f.Show()
            ' btnTime opens the time panel whose dtiTime and btnTimeSave the loop uses.
            Click(d, "btnTime")
            Dim t = CType(d.Controls.Find("dtiTime", True)(0), DevComponents.Editors.DateTimeAdv.DateTimeInput)
            For Each hm In {"21:30", "07:00", "21:30"}
                t.Value = CDate("2026-12-14 " & hm)
                P2BatchChamgoTests.Answering(Sub() Click(d, "btnTimeSave"))
            Next
            f.Controls.Remove(d)
        End Using
        ' A new screen reads the times back from baselist, not from the first screen.
        Dim again = Insulin("P8IN03")
        Click(again, "btnTime")
        Dim l = CType(again.Controls.Find("lbTime", True)(0), DevComponents.DotNetBar.ListBoxAdv)
        Assert.Equal({"07:00", "11:30", "21:30"}, l.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray())
    End Sub
End Class
