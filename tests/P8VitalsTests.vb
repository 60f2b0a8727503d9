Imports Xunit
Imports cspModCommon
Imports FarPoint.Win.Spread

Public Class P8VitalsTests
    Implements IDisposable
    ''' <summary>The screens a test opened, released after it.</summary>
    Private Shared ReadOnly Opened As New List(Of Control)

    ''' <summary>
    ''' Opened is Shared across test instances, so it is cleared after disposal. Without the clear,
    ''' later tests would dispose the same controls again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each c In Opened
            c.Dispose()
        Next
        Opened.Clear()
    End Sub

    ''' <summary>
    ''' The nurse record passed to the screens. Its ID "n8" is expected as io_inuser and as the TPR
    ''' nurse signature.
    ''' </summary>
    Private Shared ReadOnly Nurse As New cspVarSetup.clsVarSetup.userRecord With {.ID = "n8", .Name = "간호사", .aInsert = "1", .aUpdate = "1", .aDelete = "1"}

    Private Shared Function Grid(c As Control, name As String) As SheetView
        Return CType(c.Controls.Find(name, True)(0), FpSpread).Sheets(0)
    End Function

    ''' <summary>The intake/output sheet of the chart and day as the ward host opens it.</summary>
    Private Shared Function IOSheet(chart As String, ymd As String) As ComPublic.frmIOSheet
        ' Opens the intake/output sheet for a chart and day as the ward host does. mSearch fills
        ' its grids, and the screen is kept in Opened for disposal.
        Db.Connect()
        Dim io As New ComPublic.frmIOSheet
        io.Environment_Setting(Nurse, "01", ymd, chart, "이환자", "11", "01", "20261201", "W1", "40", "F", "병동기록지")
        io.mSearch()
        Opened.Add(io)
        Return io
    End Function

    ''' <summary>
    ''' Inserts one intake row at shift D, 09:00, with kind, diet grams and kcal, water, fluid cc
    ''' and fluid kcal, and dc "0".
    ''' </summary>
    Private Shared Sub IORow(chart As String, ymd As String, kind As String, dietg As Integer, dietcal As Integer, water As Integer, fluidcc As Integer, fluidcal As Integer)
        Db.Exec("INSERT INTO nsiosheet (io_chart, io_ymd, io_ibymd, io_shift, io_time, io_nurse, io_in_index, io_in_dietg, io_in_dietcal, io_in_water, " &
                $"io_in_fluidcc, io_in_fluid, io_dc) VALUES ('{chart}', '{ymd}', '20261201', 'D', '0900', '간호사', '{kind}', {dietg}, {dietcal}, {water}, {fluidcc}, {fluidcal}, '0')")
    End Sub

    ''' <summary>
    ''' Worked example: 300 g diet plus 200 cc water gives an io_in_totalcc of 500, and 150 cc urine
    ''' gives io_out_total 150. The typed "08:30" is stored as "0830".
    ''' </summary>
    <Fact>
    Public Sub IOSheet_SavesAnEnteredRow_AndShowsItAgainOnReopening()
        Db.Exec("DELETE FROM nsiosheet WHERE io_chart = 'P8IO01'")
        Dim io = IOSheet("P8IO01", "20261214")
        Dim s = Grid(io, "sprIO")
        s.Cells(0, s.Columns("구분").Index).Value = "D"
        s.Cells(0, s.Columns("시간").Index).Value = "08:30"
        s.Cells(0, s.Columns("종류").Index).Value = "O"
        s.Cells(0, s.Columns("Dietg").Index).Value = 300
        s.Cells(0, s.Columns("Watercc").Index).Value = 200
        s.Cells(0, s.Columns("Urinecc").Index).Value = 150
        CType(io.Controls.Find("btnSave", True)(0), Button).PerformClick()
        Dim r = My_SELECT(DbConnection, "SELECT io_shift, io_time, io_in_index, io_in_totalcc, io_out_total, io_inuser FROM nsiosheet WHERE io_chart = 'P8IO01'", WSREC.DBDir)
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal("D|0830|O|500|150|n8", String.Join("|", r.Rows(0).ItemArray))
        ' The reopened sheet shows the diet grams and the kind read back from the database.
        Dim again = Grid(IOSheet("P8IO01", "20261214"), "sprIO")
        Assert.Equal(300.0, CDbl(again.Cells(0, again.Columns("Dietg").Index).Value))
        Assert.Equal("O", again.Cells(0, again.Columns("종류").Index).Value & "")
    End Sub

    ''' <summary>
    ''' The window is the six days before the 14th, the 8th to the 13th. The 9000 row on the 14th
    ''' and the row on the 7th are both outside it. Water: (100 + 500 + 300) / 6 = 150.
    ''' </summary>
    <Fact>
    Public Sub IOSheet_AveragesTheSixDaysBefore_LeavingOutTheDayItself_AndTotalsEachDayOfTheHistory()
        Db.Exec("DELETE FROM nsiosheet WHERE io_chart = 'P8IO02'")
        IORow("P8IO02", "20261213", "O", 0, 750, 0, 0, 0)
        IORow("P8IO02", "20261213", "F", 0, 0, 0, 500, 250)
        IORow("P8IO02", "20261211", "G", 300, 0, 100, 0, 0)
        IORow("P8IO02", "20261207", "F", 0, 0, 0, 1000, 900)
        IORow("P8IO02", "20261214", "F", 0, 0, 0, 9000, 9000)
        Dim io = IOSheet("P8IO02", "20261214")
        ' fluid share 250 / (750 + 250); water (100 + 500 cc, plus 300 g of the non-oral diet) over 6 days
        Assert.Equal("25", CType(io.Controls.Find("txtFluid", True)(0), Control).Text)
        Assert.Equal("150", CType(io.Controls.Find("txtWater", True)(0), Control).Text)
        Dim h = Grid(io, "sprIOHistory")
        ' The history's total row is found by the Tag of its 일자 cell, which holds the day as
        ' yyyyMMdd.
        Dim totalOf13 = Enumerable.Range(0, h.RowCount).First(Function(i) Object.Equals(h.Cells(i, h.Columns("일자").Index).Tag, "20261213"))
        Assert.Equal("합계", h.Cells(totalOf13, h.Columns("작성자").Index).Value & "")
        Assert.Equal(500.0, CDbl(h.Cells(totalOf13, h.Columns("Fluidcc").Index).Value))
        Assert.Equal(250.0, CDbl(h.Cells(totalOf13, h.Columns("Fluidkcal").Index).Value))
    End Sub

    ''' <summary>
    ''' Two F entries and one O entry exist. Choosing F must copy the later F entry (500 cc, 200
    ''' kcal) into the new row, not the earlier 300 and 100.
    ''' </summary>
    <Fact>
    Public Sub IOSheet_PickingAKindFromItsList_FillsTheNewRowWithThatKindsLatestEntry()
        Db.Exec("DELETE FROM nsiosheet WHERE io_chart = 'P8IO03'")
        IORow("P8IO03", "20261212", "F", 0, 0, 0, 300, 100)
        IORow("P8IO03", "20261213", "F", 0, 0, 0, 500, 200)
        IORow("P8IO03", "20261213", "O", 0, 700, 0, 0, 0)
        Dim io = IOSheet("P8IO03", "20261214")
        Using f As New Form
            f.Controls.Add(io)
            f.Show()
            Dim s = Grid(io, "sprIO"), g = io.Controls.Find("sprIO", True)(0).Controls.OfType(Of DataGridView)().First()
            s.Cells(0, s.Columns("구분").Index).Value = "D"
            s.Cells(0, s.Columns("종류").Index).Value = "F"
            ' Needs a shown form so BeginEdit creates the ComboBox editor. Opening and closing its
            ' list stands for the user's pick.
            g.CurrentCell = g(s.Columns("종류").Index, 0)
            g.BeginEdit(True)
            Dim list = CType(g.EditingControl, ComboBox)
            list.DroppedDown = True
            list.DroppedDown = False
            Assert.Equal("500|200", $"{s.Cells(0, s.Columns("Fluidcc").Index).Value}|{s.Cells(0, s.Columns("Fluidkcal").Index).Value}")
            f.Controls.Remove(io)
        End Using
    End Sub

    ''' <summary>What the TPR sheet reads of the host's main window.</summary>
    Public Class TprHost
        ''' <summary>
        ''' Public fields the TPR form reads through Public_Main. Schedule is the last day the sheet
        ''' shows, and mUsrR supplies the signing nurse.
        ''' </summary>
        Public Gan As ComPublic.modEMRWardRecord.GanhoRec
        Public mUsrR As cspVarSetup.clsVarSetup.userRecord = Nurse
        Public Schedule As Date = New Date(2026, 12, 14)
        Public PGNAME As String = "병동기록지"
    End Class

    ''' <summary>
    ''' Builds the host with the chart's visit and admission, and Environment_Setting then loads the
    ''' sheet.
    ''' </summary>
    Private Shared Function Tpr(chart As String) As ComPublic.TprVitalsForm
        Db.Connect()
        Dim host As New TprHost With {.Gan = New ComPublic.modEMRWardRecord.GanhoRec With {
            .Saup = "01", .Chart = chart, .Ymd = "20261214", .Ibymd = "20261201", .Suname = "이환자", .Sex = "F", .Nai = "40",
            .Yuhyung = "11", .Jinchal = "01", .bsCode = "W1"}}
        Dim t As New ComPublic.TprVitalsForm With {.Public_Main = host}
        t.Environment_Setting()
        Opened.Add(t)
        Return t
    End Function

    ''' <summary>
    ''' Each day takes four columns, so the day before starts at column 0 and today at 4. Row 2
    ''' holds the systolic slots and row 0 the date.
    ''' </summary>
    <Fact>
    Public Sub TprSheet_SavesTodaysColumnAndUpdatesTheDayBefore_WithALogOfEach_AndShowsThemAgain()
        Db.Exec("DELETE FROM nstpr WHERE ntpr_chart = 'P8T001'; INSERT INTO nstpr (ntpr_chart, ntpr_ymd, ntpr_ibymd, ntpr_bphigh1) VALUES ('P8T001', '20261213', '20261201', '130')")
        Dim t = Tpr("P8T001")
        ' Clears the chart's log rows, only when the log table exists, so the count below sees
        ' only this test's saves.
        If TableExist(DbConnection, "", WSREC.DBDir & "log", "nstprlog") Then My_EXECUTE(DbConnection, "DELETE FROM nstprlog WHERE ntpr_chart = 'P8T001'", WSREC.DBDir & "log")
        Dim s = Grid(t, "VitalSpread")
        Assert.Equal("2026-12-13", s.Cells(0, 0).Value & "")
        Assert.Equal("130", s.Cells(2, 0).Value & "")
        Dim today = s.Columns("today").Index
        Assert.Equal(4, today)
        ' Column 1 is the day before's second slot. Saving fills ntpr_bphigh2 on its existing row,
        ' while today gets a new row.
        s.Cells(2, 1).Value = "125"
        s.Cells(2, today).Value = "120"
        ' Rows 45 and 46 of today's column are saved as ntpr_lintubation1 and ntpr_cintubation1.
        s.Cells(45, today).Value = "L-2"
        s.Cells(46, today).Value = "C-2"
        t.btnSave.PerformClick()
        Dim r = My_SELECT(DbConnection, "SELECT ntpr_ymd, ntpr_bphigh1, ntpr_bphigh2, ntpr_lintubation1, ntpr_cintubation1, ntpr_nursesign1 FROM nstpr WHERE ntpr_chart = 'P8T001' ORDER BY ntpr_ymd", WSREC.DBDir)
        Assert.Equal(2, r.Rows.Count)
        Assert.Equal("20261213|130|125", $"{r.Rows(0)(0)}|{r.Rows(0)(1)}|{r.Rows(0)(2)}")
        Assert.Equal("20261214|120|L-2|C-2|n8", $"{r.Rows(1)(0)}|{r.Rows(1)(1)}|{r.Rows(1)(3)}|{r.Rows(1)(4)}|{r.Rows(1)(5)}")
        Dim logs = My_SELECT(DbConnection, "SELECT ntpr_logkind FROM nstprlog WHERE ntpr_chart = 'P8T001' ORDER BY ntpr_ymd", WSREC.DBDir & "log")
        ' One log row for each saved day: the updated day before and the new today.
        Assert.Equal(2, logs.Rows.Count)
        Dim again = Grid(Tpr("P8T001"), "VitalSpread")
        Assert.Equal("120", again.Cells(2, again.Columns("today").Index).Value & "")
        Assert.Equal("C-2", again.Cells(46, again.Columns("today").Index).Value & "")
    End Sub

    ''' <summary>
    ''' Twenty-one days exist. Only the fifteen ending on the schedule day show; older days and the
    ''' later day are left out.
    ''' </summary>
    <Fact>
    Public Sub TprSheet_ShowsOnlyTheFifteenLatestDays_AndNoneAfterTheScheduleDay()
        Db.Exec("DELETE FROM nstpr WHERE ntpr_chart = 'P8T002'")
        For d = 0 To 19
            Db.Exec($"INSERT INTO nstpr (ntpr_chart, ntpr_ymd, ntpr_ibymd, ntpr_pulse1) VALUES ('P8T002', '{New Date(2026, 12, 14).AddDays(-d):yyyyMMdd}', '20261101', '{60 + d}')")
        Next
        Db.Exec("INSERT INTO nstpr (ntpr_chart, ntpr_ymd, ntpr_ibymd, ntpr_pulse1) VALUES ('P8T002', '20261216', '20261101', '99')")
        Dim s = Grid(Tpr("P8T002"), "VitalSpread")
        Assert.Equal("2026-11-30", s.Cells(0, 0).Value & "")
        ' Worked example: 15 days at 4 columns each puts the last day at (15 − 1) × 4 = 56. Its
        ' pulse is 60 because d = 0 there.
        Assert.Equal("2026-12-14", s.Cells(0, 56).Value & "")
        Assert.Equal("60", s.Cells(4, 56).Value & "")
        Assert.Equal(56, s.Columns("today").Index)
        ' Column 60 would start a day after the schedule day, and it has no date.
        Assert.Equal("", s.Cells(0, 60).Value & "")
    End Sub
End Class
