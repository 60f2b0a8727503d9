Imports Xunit
Imports cspModCommon
Imports cspVarSetup
Imports cspCalculateStructure.clsCalculateStructure

''' <summary>The doctor-note screens as the host opens them: the host's main window is the Public_Main they read.</summary>
Public Class P6DoctorNotesTests
    Public Class Host
        Public JR As jrRecord
        Public IT As ittRecord
        ''' <summary>
        ''' The user has insert, update and delete rights set to "1". Its ID is what a saved note's
        ''' prog_username holds.
        ''' </summary>
        Public mUsrR As New clsVarSetup.userRecord With {.ID = "doc1", .Name = "김의사", .aInsert = "1", .aUpdate = "1", .aDelete = "1"}
        ''' <summary>
        ''' Empty here; RoomVisit and one doctor-records test set it to "01".
        ''' </summary>
        Public PJINCHAL As String = ""
        Public PGNAME As String = "진료실"
        Public HanBang As Boolean = False
        Public Schedule As Date = #2026-12-10#
        ''' <summary>
        ''' Only the conference-category test copies the chart into this box.
        ''' </summary>
        Public txt_Chart As New TextBox
        ''' <summary>
        ''' EMRSignAuto and EMRDocSignAuto stay "0" in every test in this file.
        ''' </summary>
        Public EMRSignAuto As String = "0"
        Public EMRDocSignAuto As String = "0"
    End Class

    Private Shared Function Visit(chart As String) As Host
        ' Connects first, because every helper and query after this needs DbConnection.
        Db.Connect()
        ' Every progressnote row of the chart is deleted, so each run starts with no notes. Log
        ' rows and other tables are left alone.
        Exec($"DELETE FROM progressnote WHERE prog_chart = '{chart}'")
        ' The visit's Saup "01", Weibgu "2", Yuhyung "04" and Jinchal "01" match the values used
        ' by every note row inserted below, so those rows belong to the visit.
        Return New Host With {.JR = New jrRecord With {.Saup = "01", .Chart = chart, .Ymd = "20261210", .Weibgu = "2", .Yuhyung = "04", .Jinchal = "01", .Suname = "홍길동"}}
    End Function

    Private Shared Function Elapsed(h As Host) As ComPublic.frmElapsedRecord
        Dim f As New ComPublic.frmElapsedRecord With {.Public_Main = h}
        ' Environment_Setting runs before mSearch, which loads the visit's notes into the editor
        ' and the history grid. A form from a second call therefore shows what was saved.
        f.Environment_Setting()
        f.mSearch(h.JR)
        Return f
    End Function

    Private Shared Function Document(f As Control) As RichTextBox
        Return CType(f.Controls.Find("txt_Document", True)(0), RichTextBox)
    End Function

    <Fact>
    Public Sub ElapsedRecord_WrittenNoteIsSaved_AndShowsAgainOnReopening_AndAChangeUpdatesTheSameRow()
        ' Two forms on one host: the first writes the note, and the second is a fresh load from
        ' the table.
        Dim h = Visit("P6T001"), f = Elapsed(h)
        Document(f).Text = "headache 3 days"
        Assert.True(f.mSave(h.JR))
        Dim rows = My_SELECT(DbConnection, "SELECT prog_gubun, prog_ymd, prog_progress, prog_username FROM progressnote WHERE prog_chart = 'P6T001' AND prog_dc <> '1'", WSREC.DBDir)
        Assert.Equal(1, rows.Rows.Count)
        ' The one live row holds kind A, the visit's day, the typed text and the user's ID, joined
        ' here by bars.
        Assert.Equal("A|20261210|headache 3 days|doc1", String.Join("|", rows.Rows(0).ItemArray))
        Dim again = Elapsed(h)
        Assert.Equal("headache 3 days", Document(again).Text.TrimEnd())
        Document(again).Text = "headache better"
        again.mSave(h.JR)
        ' GROUP_CONCAT over every row of the chart returns a single value. Two rows would give
        ' "headache 3 days,headache better", so the change must have updated the row instead of
        ' adding one.
        Assert.Equal("headache better", My_SELECT(DbConnection, "SELECT GROUP_CONCAT(prog_progress) FROM progressnote WHERE prog_chart = 'P6T001'", WSREC.DBDir).Rows(0)(0) & "")
    End Sub

    <Fact>
    Public Sub ElapsedRecord_PastNoteLoadedByItsDateLine_KeepsItsTimeWhenSavedAgain()
        Dim h = Visit("H40T002")
        Exec("INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_dc) " &
             "VALUES ('A', '01', '2', 'H40T002', '04', '01', '20261208', 1, '090000', 'headache 3 days', '{\\rtf1\\ansi headache 3 days\\par}', '0')")
        Dim f = Elapsed(h) : f.Show()
        ' the user's double-click on the note's date line in 과거내역
        Dim grid = CType(f.Controls.Find("sgc_History", True)(0), DataGridView)
        ' DoEvents lets the shown form finish filling sgc_History before row 0 is used.
        Application.DoEvents()
        ' The first visible cell is chosen because WinForms throws if CurrentCell is set to a
        ' hidden cell.
        grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        ' OnCellMouseDoubleClick is protected, so it is reached by reflection. It raises the
        ' grid's double-click event for row 0, column 0.
        grid.GetType().GetMethod("OnCellMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid,
            {New DataGridViewCellMouseEventArgs(0, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))})
        Assert.True(f.mSave(h.JR))
        ' Saving the loaded past note keeps its own day and time instead of the visit's, and only
        ' one row exists for the chart.
        Assert.Equal("20261208|090000", My_SELECT(DbConnection, "SELECT GROUP_CONCAT(prog_ymd, '|', prog_time) FROM progressnote WHERE prog_chart = 'H40T002'", WSREC.DBDir).Rows(0)(0) & "")
        f.Close()
    End Sub

    <Fact>
    Public Sub ElapsedRecord_ConferenceCategoryShownByItsName_ListsItsCodes()
        Dim h = Visit("H59T002")
        h.txt_Chart.Text = "H59T002"
        ' Every cc row of gubun 03 is deleted, not only this test's, so the tree can hold exactly
        ' one phrase.
        Exec("DELETE FROM kt WHERE kt_code = 'A5Q5'; INSERT INTO kt (kt_code, kt_myung) VALUES ('A5Q5', '회진');" &
             "DELETE FROM cc WHERE cc_gubun = '03'; INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu) VALUES ('03', 'Q59', '아침 회진', 'Q5')")
        Dim f = Elapsed(h) : f.Show()
        Try
            Dim tabs = CType(f.Controls.Find("tab_Main", True)(0), DevComponents.DotNetBar.SuperTabStrip)
            ' The tab is chosen by its text, 약속조회, before the tree is read.
            tabs.SelectedTab = tabs.Tabs.OfType(Of DevComponents.DotNetBar.SuperTabItem)().First(Function(t) t.Text = "약속조회")
            Dim node = CType(f.Controls.Find("adt_CodeList", True)(0), DevComponents.AdvTree.AdvTree).Nodes(0)
            Assert.Equal("회진", node.Text)
            ' The first node shows kt_myung, not the kt code, and holds the single cc phrase as
            ' its only child.
            Assert.Equal(1, node.Nodes.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ElapsedRecord_BlankNoteSavesNothing()
        Dim h = Visit("P6T002"), f = Elapsed(h)
        Document(f).Text = "   "
        ' Text made only of spaces makes mSave return False and writes nothing, so COUNT(*) is 0.
        Assert.False(f.mSave(h.JR))
        Assert.Equal(0L, CLng(My_SELECT(DbConnection, "SELECT COUNT(*) FROM progressnote WHERE prog_chart = 'P6T002'", WSREC.DBDir).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub TsProg_ListsOnlyTheTherapyNotesOfTheChart_NotDeletedOnes()
        Visit("P6T003")
        ' Of the three rows, only the first is a live kind-T note. The A note has another kind,
        ' and the second T note has prog_dc '1'.
        Exec("INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_username, prog_dc) VALUES " &
             "('T','01','2','P6T003','04','01','20261210',1,'110000','운동치료','doc1','0'), ('A','01','2','P6T003','04','01','20261210',1,'090000','경과','doc1','0'), " &
             "('T','01','2','P6T003','04','01','20261209',1,'100000','지운 기록','doc1','1')")
        Dim t As New ComPublic.frmTsProg
        t.ProgressRead("01", "P6T003", "20261201", "20261231")
        Dim s = CType(t.Controls.Find("sprTsProgressNote", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        ' The sheet has two rows, and row 1, column 1 holds the live therapy note's text.
        Assert.Equal(2, s.RowCount)
        Assert.Equal("운동치료", s.Cells(1, 1).Text)
    End Sub

    <Fact>
    Public Sub ProgressNoteLog_ListsTheChangesOfOneNote_NewestFirst()
        Db.Connect()
        Exec("DELETE FROM progressnotelog WHERE prog_chart = 'P6T004';" &
             "INSERT INTO progressnotelog (prog_logdatetime, prog_loguser, prog_auto, prog_chart, prog_ymd, prog_progress) VALUES " &
             "('2026-12-10 09:00:00','doc1',77,'P6T004','20261210','처음'), ('2026-12-10 10:00:00','doc2',77,'P6T004','20261210','고침'), ('2026-12-10 11:00:00','doc1',78,'P6T004','20261210','다른 기록')")
        ' GetPnList matches on auto, chart and day together, so the auto-78 row on the same chart
        ' and day is another note and is left out.
        Dim list = ComPublic.frmProgressNoteLog.GetPnList(New ProgressNoteModel With {.auto = 77, .chart = "P6T004", .ymd = "20261210"})
        ' Newest first by prog_logdatetime, so the later change comes first and its user is in
        ' element 0.
        Assert.Equal({"고침", "처음"}, list.Select(Function(x) x.progress).ToArray())
        Assert.Equal("doc2", list(0).loguser)
    End Sub

    <Fact>
    Public Sub DementiaResults_OfTheChartAreListed_ExceptDeletedOnes()
        Db.Connect()
        Exec("DELETE FROM dementiaresultlist WHERE drl_chart = 'P6T005';" &
             "INSERT INTO dementiaresultlist (drl_saup, drl_weibgu, drl_chart, drl_symd, drl_eymd, drl_mmse, drl_cdr, drl_gds, drl_nurse, drl_dc) VALUES " &
             "('01','2','P6T005','20261201','20261201','24','0.5','3','이간호','0'), ('01','2','P6T005','20261101','20261101','20','1','4','이간호','1')")
        ' Using disposes the form even when an assertion fails.
        Using d As New ComPublic.frmDementialLoad With {.JR = New jrRecord With {.Saup = "01", .Chart = "P6T005", .Ymd = "20261210", .Weibgu = "2"}}
            d.Show()
            Dim s = d.Controls.Find("spr_Dementia", True).Cast(Of FarPoint.Win.Spread.FpSpread)().First().Sheets(0)
            Assert.Equal(1, s.RowCount)
            ' The column that shows the MMSE value is not fixed, so every cell of row 0 is
            ' searched for 24.
            Assert.Contains(Enumerable.Range(0, s.ColumnCount).Select(Function(c) s.Cells(0, c).Text), Function(x) x = "24")
        End Using
    End Sub
    <Fact>
    Public Sub PsyList_NoteOfADoctorRegisteredTwice_IsListedUnderTheLaterName()
        Dim h = Visit("P6T006")
        ' The therapy day is taken from the clock, one day back, unlike the fixed days used
        ' elsewhere in this file.
        Dim ymd = Format(Date.Now.AddDays(-1), "yyyyMMdd")
        ' Doctor P6 is registered twice with different names. The later registration is the one
        ' the list must use.
        Exec("DELETE FROM psysingletherapy WHERE ps_chart = 'P6T006'; DELETE FROM doctor WHERE doctor_code = 'P6';" &
             "INSERT INTO doctor (doctor_code, doctor_name, doctor_ymd, doctor_jungji, doctor_saup) VALUES ('P6', '박의사', '20200101', '', '01'), ('P6', '최의사', '20240101', '', '01');" &
             $"INSERT INTO psysingletherapy (ps_gubun, ps_saup, ps_weibgu, ps_chart, ps_jinchal, ps_ymd, ps_ysmyung, ps_content) VALUES ('NN010', '01', '2', 'P6T006', 'P6', '{ymd}', '개인정신치료', '불안 호소')")
        Dim f As New ComPublic.frmPsyList With {.Public_Main = h}
        f.mSearch(h.JR, New ittRecord)
        Dim s = CType(f.Controls.Find("sprPsyList", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        Assert.Equal(2, s.RowCount)
        ' Row 0 shows the doctor's code with the name from the later registration, and row 1 holds
        ' the therapy content.
        Assert.Contains("P6 최의사", s.Cells(0, 2).Text)
        Assert.Equal("불안 호소", s.Cells(1, 1).Text)
    End Sub

    ''' <summary>A visit of chart seen in the doctor room 01, with a doctor in office.</summary>
    Private Shared Function RoomVisit(chart As String) As Host
        ' Sets room 01 and adds doctor H30 once. The NOT EXISTS guard prevents a second row on
        ' later runs, and FROM DUAL gives the INSERT … SELECT a source without a table.
        Dim h = Visit(chart)
        h.PJINCHAL = "01"
        Exec("INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_kwamok, doctor_saup) SELECT 'H30', '내과1', '20200101', '', '01', '01' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM doctor WHERE doctor_code = 'H30')")
        Return h
    End Function

    Private Shared Function Notes(h As Host) As ComPublic.frmDoctorRecords
        Dim f As New ComPublic.frmDoctorRecords With {.Public_Main = h}
        f.Environment_Setting()
        ' "A" is the same prog_gubun value used by every note row inserted for these screens.
        f.mSearch("A")
        Return f
    End Function

    <Fact>
    Public Sub DoctorRecords_NoteIsSaved_ShowsAgainOnReopening_AndItsChangeLogKeepsBothVersions()
        Dim h = Visit("P6T006")
        h.PJINCHAL = "01"
        ' This chart's log rows are deleted, so the two versions checked below come only from this
        ' run.
        Exec("DELETE FROM progressnotelog WHERE prog_chart = 'P6T006';" &
             "INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_kwamok, doctor_saup) SELECT 'P6', '내과1', '20200101', '', '01', '01' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM doctor WHERE doctor_code = 'P6')")
        Dim f = Notes(h)
        CType(f.Controls.Find("txtProgress", True)(0), RichTextBox).Text = "cough 3 days"
        Assert.True(f.mSave(h.JR, False))
        Dim again = Notes(h)
        Dim editor = CType(again.Controls.Find("txtProgress", True)(0), RichTextBox)
        Assert.Equal("cough 3 days", editor.Text.TrimEnd())
        Dim list = CType(again.Controls.Find("sprHis", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        ' The history cell (0, 1) holds the saved note as a ProgressNoteModel in its Tag. That
        ' model is what GetPnList is later asked about.
        Dim note = CType(list.Cells(0, 1).Tag, ProgressNoteModel)
        Assert.Equal("cough 3 days", note.progress.TrimEnd())
        editor.Text = "cough better"
        Assert.True(again.mSave(h.JR, False))
        ' Both versions are in the change log. They are sorted before comparing, so the check does
        ' not depend on the log's order.
        Assert.Equal({"cough 3 days", "cough better"}, ComPublic.frmProgressNoteLog.GetPnList(note).Select(Function(x) x.progress.TrimEnd()).OrderBy(Function(x) x).ToArray())
    End Sub

    <Fact>
    Public Sub DoctorRecords_KoreanNoteReopensAsTyped()
        Dim h = RoomVisit("H30T001")
        Dim f = Notes(h)
        CType(f.Controls.Find("txtProgress", True)(0), RichTextBox).Text = "두통 호소 3일 WBC 12×10"
        Assert.True(f.mSave(h.JR, False))
        ' A fresh Notes load shows the Korean text and the × sign as typed.
        Assert.Equal("두통 호소 3일 WBC 12×10", CType(Notes(h).Controls.Find("txtProgress", True)(0), RichTextBox).Text.TrimEnd())
    End Sub

    <Fact>
    Public Sub DoctorRecords_NoteWithAnApostropheIsSavedAsWritten()
        Dim h = RoomVisit("H59T001")
        Dim f = Notes(h)
        CType(f.Controls.Find("txtProgress", True)(0), RichTextBox).Text = "patient's cough"
        Assert.True(f.mSave(h.JR, False))
        ' The apostrophe must reach prog_progress unchanged, so the text cannot be placed between
        ' single quotes in the SQL without escaping.
        Assert.Equal("patient's cough", My_SELECT(DbConnection, "SELECT prog_progress FROM progressnote WHERE prog_chart = 'H59T001'", WSREC.DBDir).Rows(0)(0) & "")
    End Sub

    <Fact>
    Public Sub DoctorRecords_PhraseWithSignsAndKoreanIsInsertedAsWritten()
        Dim h = RoomVisit("H35T001")
        ' All gubun 03 phrases are replaced by one that mixes signs, Greek, a degree mark and
        ' Korean.
        Exec("DELETE FROM cc WHERE cc_gubun = '03'; INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu) VALUES ('03', 'H35', 'WBC 12×10 BP ±10 38°C β 호전', 'A')")
        Dim f = Notes(h), his = CType(f.Controls.Find("sprHis", True)(0), FarPoint.Win.Spread.FpSpread)
        ' The helper fetches a non-public instance method by name, to be invoked on the form.
        Dim m = Function(name As String) f.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Sheet 1 of sprHis is the phrase list, and ConferCCLoad with an empty filter fills it.
        his.ActiveSheetIndex = 1
        m("ConferCCLoad").Invoke(f, {""})
        ' Phrase rows are told apart from group rows by a CcNode in their Tag.
        Dim row = Enumerable.Range(0, his.ActiveSheet.RowCount).First(Function(r) TypeOf his.ActiveSheet.Rows(r).Tag Is ComPublic.CcNode)
        ' Double-clicking column 3 of the phrase row inserts the phrase into txtProgress exactly
        ' as stored.
        m("sprHis_CellDoubleClick").Invoke(f, {his, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, row, 3, 0, 0, MouseButtons.Left, False, False)})
        Assert.Equal("WBC 12×10 BP ±10 38°C β 호전", CType(f.Controls.Find("txtProgress", True)(0), RichTextBox).Text.TrimEnd())
    End Sub

    <Fact>
    Public Sub DoctorRecords_PhrasesAndAPastNoteDoubleClickedAfterATypedLine_EachGoOnALineOfItsOwnInTheOrderPutIn()
        Dim h = RoomVisit("H44T001")
        Exec("DELETE FROM cc WHERE cc_gubun = '03'; INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu) VALUES ('03', 'H44A', 'MORE WBC 12×10 BP ±10 호전', 'A'), ('03', 'H44B', 'T 38°C β-blocker 복용', 'A');" &
             "INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_dc) " &
             "VALUES ('A', '01', '2', 'H44T001', '04', '01', '20261205', 1, '100000', '두통 3일', '{\\rtf1\\ansi \\u-19376?\\u-11851? 3\\u-14468?\\par\n}', '0')")
        Dim f = Notes(h), his = CType(f.Controls.Find("sprHis", True)(0), FarPoint.Win.Spread.FpSpread), editor = CType(f.Controls.Find("txtProgress", True)(0), RichTextBox)
        Dim m = Function(name As String) f.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim doubleClick = Sub(row As Integer) m("sprHis_CellDoubleClick").Invoke(f, {his, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, row, 1, 0, 0, MouseButtons.Left, False, False)})
        editor.Text = "seen today"
        his.ActiveSheetIndex = 1
        m("ConferCCLoad").Invoke(f, {""})
        ' Each phrase row is double-clicked in sheet order, after the typed line.
        Enumerable.Range(0, his.ActiveSheet.RowCount).Where(Function(r) TypeOf his.ActiveSheet.Rows(r).Tag Is ComPublic.CcNode).ToList().ForEach(doubleClick)
        his.ActiveSheetIndex = 0
        doubleClick(1) ' the past note's text line under its date line
        ' The lines are joined by vbLf because RichTextBox.Text separates lines with a bare line
        ' feed. Each insertion sits on its own line in the order added.
        Dim lines = "seen today" & vbLf & "MORE WBC 12×10 BP ±10 호전" & vbLf & "T 38°C β-blocker 복용" & vbLf & "두통 3일"
        Assert.Equal(lines, editor.Text)
        Assert.True(f.mSave(h.JR, False))
        ' A fresh load after the save shows the same four lines.
        Assert.Equal(lines, CType(Notes(h).Controls.Find("txtProgress", True)(0), RichTextBox).Text)
    End Sub

    <Fact>
    Public Sub DoctorRecords_FormattedNoteShowsItsFormattingOnReopening_AndTwoSavesKeepIt()
        Dim h = RoomVisit("H47T001")
        ' The runs cover bold, italic, underline, colour 1 and size 32 half-points. Each must
        ' appear verbatim in the editor's Rtf.
        Dim runs = {"\b \u-19376?\u-11851? \u-10696?\u-15988?\b0", "\i ITAL\i0", "\ul UNDER\ul0", "\cf1 \u-17380?\u-14860?\cf0", "\fs32 BIG\fs20"}
        Exec("INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_dc) " &
             "VALUES ('A', '01', '2', 'H47T001', '04', '01', '20261210', 1, '100000', 'A', '{\\rtf1\\ansi{\\colortbl;\\red255\\green0\\blue0;}\\pard\\fs20 A " &
             String.Join("-", runs).Replace("\", "\\") & "-Z\\par\n}', '0')")
        ' The second pass loads what the first pass saved, so the formatting must survive one save
        ' and reload.
        For Each pass In {1, 2}
            Dim f = Notes(h)
            ' The control is placed in a shown window so its child controls are created before Rtf
            ' is read.
            Using window As New Form
                window.Controls.Add(f)
                window.Show()
                Dim rtf = CType(f.Controls.Find("txtProgress", True)(0), DevComponents.DotNetBar.Controls.RichTextBoxEx).Rtf
                Assert.All(runs, Sub(run) Assert.Contains(run, rtf))
                Assert.True(f.mSave(h.JR, False))
            End Using
        Next
    End Sub

    ''' <summary>A note of chart on 2026-12-10 at 10:00 with its text and rich text.</summary>
    Private Shared Sub RichNote(chart As String, progress As String, rtf As String)
        ' Both progress and rtf are placed inside single quotes in the SQL text, and only rtf's
        ' backslashes are doubled. Neither argument may therefore contain an apostrophe.
        Exec("INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_dc) " &
             $"VALUES ('A', '01', '2', '{chart}', '04', '01', '20261210', 1, '100000', '{progress}', '{rtf.Replace("\", "\\")}', '0')")
    End Sub

    ''' <summary>The rich text of chart's note that is not deleted.</summary>
    Private Shared Function SavedRtf(chart As String) As String
        ' Row 0 of the chart's live rows. Appending "" turns a DBNull into an empty string.
        Return My_SELECT(DbConnection, $"SELECT prog_rtf FROM progressnote WHERE prog_chart = '{chart}' AND prog_dc <> '1'", WSREC.DBDir).Rows(0)(0) & ""
    End Function

    <Fact>
    Public Sub DoctorRecords_NoteWithLinesInOtherFontsAndSizes_OpensInAWindowAndSavesThem()
        Dim h = RoomVisit("H50T001")
        Dim rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033" & vbLf & "{\fonttbl{\f0\fnil\fcharset0 DejaVu Sans;}{\f1\fnil\fcharset0 NanumGothic;}}" & vbLf &
            "{\*\generator Mono RichTextBox;}\pard\f0\fs20 R7 seen today XseenY\par" & vbLf & "\fs18 MORE WBC 12\u215?10 BP \u177?10 \u-10696?\u-14332?\par" & vbLf &
            "T 38\u176?C \u946?-blocker \u-17163?\u-14679?\par" & vbLf & "\f1 R5 \u-19376?\u-11851? \u-10696?\u-15988? 3\u-14468? \u-13888?\u-15987? R7D\par" & vbLf & "}"
        RichNote("H50T001", "R7", rtf)
        Dim f = Notes(h)
        ' A fixed window size with Dock Fill gives the editor a real width to lay out in.
        Using window As New Form With {.Size = New Size(1300, 850)}
            f.Dock = DockStyle.Fill
            window.Controls.Add(f)
            window.Show()
            Dim editor = CType(f.Controls.Find("txtProgress", True)(0), DevComponents.DotNetBar.Controls.RichTextBoxEx)
            ' Text drops every control word. The four paragraphs come back joined by vbLf, with
            ' each escaped character as its own character.
            Assert.Equal("R7 seen today XseenY" & vbLf & "MORE WBC 12×10 BP ±10 호전" & vbLf & "T 38°C β-blocker 복용" & vbLf & "R5 두통 호소 3일 지속 R7D", editor.Text)
            Assert.True(f.mSave(h.JR, False))
        End Using
        Dim saved = SavedRtf("H50T001")
        ' The size change and the font switch are both written back when the note is saved.
        Assert.Contains("\fs18 MORE", saved)
        Assert.Contains("\f1 R5 \u-19376?", saved)
    End Sub

    <Fact>
    Public Sub ElapsedRecord_NoteWithALongLineInThreeFontsAndSizes_OpensAndSavesThem()
        Dim h = Visit("H53T001")
        Dim rtf = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil DejaVu Sans;}{\f1\fnil NanumGothic;}{\f2\fnil DejaVu Serif;}}\pard\f0\fs16 R8A DejaVu 8pt first run of a long line that goes on well past the width of the note editor box so it must wrap " &
            "\f1\fs20 \u-21000?\u-18004?\u-21280? \u-20328?\u-19948?\u-21280?\u-19179? 10pt \u-19376?\u-11851? \u-10696?\u-15988? 3\u-14468? \u-13888?\u-15987? \u-17380?\u-14860? 38\u176?C \u-10696?\u-14332? \u177?2 WBC 12\u215?10 \u946?-blocker \u-17163?\u-14679? \u-14063? \u-15651?\u-16212? \u-14959?\u-10696? \u-15848?\u-17804? \u-14959?\u-10696? " &
            "\f2\fs28 then DejaVu Serif 14pt large words that wrap again R8A-END\par" & vbLf & "}"
        RichNote("H53T001", "R8A", rtf)
        Dim f = Elapsed(h)
        f.Show()
        ' DoEvents lets the shown form finish loading the note before its text is read.
        Application.DoEvents()
        ' Only the tail is compared. It shows that the third font's run, which follows the escaped
        ' run, ends the note.
        Assert.EndsWith("양호 then DejaVu Serif 14pt large words that wrap again R8A-END", Document(f).Text.TrimEnd())
        Assert.True(f.mSave(h.JR))
        f.Close()
        Dim saved = SavedRtf("H53T001")
        ' The point where the first font gives way to the second is kept exactly, together with
        ' the size.
        Assert.Contains("must wrap \f1\fs20 \u-21000?", saved)
        Assert.Contains("\f2\fs28 then DejaVu Serif 14pt large words that wrap again R8A-END", saved)
    End Sub

    <Fact>
    Public Sub ElapsedRecord_AWordDraggedOverGivenASizeThenBold_IsSavedWithBoth()
        Dim h = Visit("H56T001"), f = Elapsed(h), d = Document(f)
        ' The helper reads a non-public property by name, here the font toolbar items.
        Dim item = Function(name As String) f.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        f.Show()
        d.Text = "one two three"
        ' Positions 4 to 7 of "one two three" cover the word two.
        Drag(d, 4, 7)
        Dim size = CType(item("com_FontSize"), DevComponents.DotNetBar.ComboBoxItem)
        ' Size 13 is picked from the list. RTF stores sizes in half-points, so the saved run shows
        ' \fs26.
        size.SelectedItem = size.Items.Cast(Of Object).First(Function(i) i.ToString() = "13")
        CType(item("btn_FontBold"), DevComponents.DotNetBar.ButtonItem).RaiseClick()
        Assert.True(f.mSave(h.JR))
        f.Close()
        ' The same word keeps both the size and the bold applied after it.
        Assert.Contains("\fs26 \b two", SavedRtf("H56T001"))
    End Sub

    <Fact>
    Public Sub DoctorRecords_PartOfALineCopiedAndPastedWithTheKeys_GoesInAtTheCaretWithNoLineAdded()
        Dim h = RoomVisit("H47T002")
        Dim f = Notes(h), editor = CType(f.Controls.Find("txtProgress", True)(0), RichTextBox)
        ' OnKeyDown is protected on Control, so it is invoked by reflection with Control plus the
        ' key, just as a key shortcut arrives.
        Dim key = Sub(k As Keys) GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(editor, {New KeyEventArgs(Keys.Control Or k)})
        Using window As New Form
            window.Controls.Add(f)
            window.Show()
            editor.Text = "R6 plain BOLD"
            ' Positions 3 to 8 of "R6 plain BOLD" are "plain", which is copied.
            editor.Select(3, 5) : key(Keys.C)
            editor.Select(editor.TextLength, 0) : key(Keys.V)
            ' The first paste at the end gave "R6 plain BOLDplain". Pasting again at position 2
            ' puts "plain" after "R6", giving "R6plain plain BOLDplain" with no line break added.
            editor.Select(2, 0) : key(Keys.V)
            Assert.Equal("R6plain plain BOLDplain", editor.Text)
            Assert.True(f.mSave(h.JR, False))
        End Using
        Assert.Equal("R6plain plain BOLDplain", CType(Notes(h).Controls.Find("txtProgress", True)(0), RichTextBox).Text)
    End Sub

    <Fact>
    Public Sub ElapsedRecord_NoteSavedWithASignAsTwoHexDigitsOpensAsBefore()
        Dim h = Visit("H35T002")
        Exec("INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_dc) " &
             "VALUES ('A', '01', '2', 'H35T002', '04', '01', '20261210', 1, '090000', 'WBC 12×10', '{\\rtf1\\ansi\\ansicpg1252 WBC 12\\''D710\\par}', '0')")
        ' Rich text that writes the sign as a two-digit hex escape opens to the same text stored
        ' in prog_progress.
        Assert.Equal("WBC 12×10", Document(Elapsed(h)).Text.TrimEnd())
    End Sub

    <Fact>
    Public Sub ElapsedRecord_PastNotesTextDoubleClicked_IsInsertedAtTheCaretAsWritten_AndSaved()
        Dim h = Visit("H40T001")
        Exec("INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, prog_progress, prog_rtf, prog_dc) VALUES " &
             "('A', '01', '2', 'H40T001', '04', '01', '20261201', 1, '090000', '두통 호소 3일', '{\\rtf1\\ansi \\u-19376?\\u-11851? \\u-10696?\\u-15988? 3\\u-14468?\\par\n}', '0'), " &
             "('A', '01', '2', 'H40T001', '04', '01', '20261205', 1, '100000', 'WBC 12×10', '{\\rtf1\\ansi WBC 12\\u215?10\\par\n}', '0')")
        Dim f = Elapsed(h), d = Document(f), grid = CType(f.Controls.Find("sgc_History", True)(0), DataGridView)
        f.Show()
        d.Text = "seen today"
        ' The caret is put at the end, so each insertion comes after the typed line.
        d.SelectionStart = d.TextLength
        ' Row 3 is clicked before row 1, and its text comes first in the result, so insertions
        ' follow the click order, not the grid order.
        For Each row In {3, 1}
            ' The current cell is set on column 1 of the clicked row, the same cell the event args
            ' name.
            grid.CurrentCell = grid(1, row)
            grid.GetType().GetMethod("OnCellMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid,
                {New DataGridViewCellMouseEventArgs(1, row, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))})
        Next
        Assert.Equal("seen today" & vbLf & "두통 호소 3일" & vbLf & "WBC 12×10", d.Text)
        Assert.True(f.mSave(h.JR))
        ' A fresh Elapsed load shows the same three lines, so the save kept the line breaks and
        ' the Korean text.
        Assert.Equal(d.Text, Document(Elapsed(h)).Text)
        f.Close()
    End Sub
End Class
