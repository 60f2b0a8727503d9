Imports Xunit
Imports cspModCommon
Imports FarPoint.Win.Spread

''' <summary>Batch statement notes of a month (frmBatchChamgo with its presenter, as clsComPublic.ShowBatchChamgo opens it).</summary>
Public Class P2BatchChamgoTests
    ''' <summary>An inpatient of December 2026 (admitted in November, ward W301 and doctor D1) with a November note.</summary>
    Private Shared Sub Patient(chart As String, Optional prevNote As String = "")
        ' Connects before Exec runs the setup. The patient, admission and ward rows go to the
        ' unqualified tables, while the month tables below are qualified with the site schema.
        Db.Connect()
        ' Backquoted schema name, the JinryoDir setting plus "01", that holds the month tables
        ' jc202611, jc202612 and jr202612.
        Dim site = $"`{WSREC.JinryoDir}01`"
        ' Removes the chart's earlier rows first so reruns start alike, including the dd rows that
        ' the repeat test counts. The ich row is built by SELECT from it, so ch_itauto takes the
        ' it_auto of the row just inserted. Admission is 20261102 in it and bsh, and the December
        ' visit is dated 20261201 with weibgu '1' and type '11'.
        Exec($"DELETE FROM ich WHERE ch_chart = '{chart}'; DELETE FROM it WHERE it_chart = '{chart}'; DELETE FROM bsh WHERE bsh_chart = '{chart}';
INSERT INTO it (it_chart, it_suname, it_sex, it_birthday, it_ibymd) VALUES ('{chart}', '환자{chart}', 'M', '19500304', '20261102');
INSERT INTO ich (ch_chart, ch_itauto, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_etc4, ch_jabo) SELECT it_chart, it_auto, '01', '11', '20261201', '', '1', '0' FROM it WHERE it_chart = '{chart}';
INSERT INTO bsh (bsh_bscode, bsh_chart, bsh_ibymd, bsh_ymd, bsh_jinchal) VALUES ('W301', '{chart}', '20261102', '20261102', 'D1');
CREATE TABLE IF NOT EXISTS {site}.jc202611 LIKE jc; CREATE TABLE IF NOT EXISTS {site}.jc202612 LIKE jc; CREATE TABLE IF NOT EXISTS {site}.jr202612 LIKE jr;
DELETE FROM {site}.jc202611 WHERE jc_chart = '{chart}'; DELETE FROM {site}.jc202612 WHERE jc_chart = '{chart}'; DELETE FROM dd WHERE dd_chart = '{chart}';
INSERT INTO {site}.jr202612 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_chojae) VALUES ('01', '1', '{chart}', '11', 'D1', '20261201', '3')")
        ' The November note is written only when text is given; it is what the grid shows as 전월코드
        ' MT001 and 전월내용.
        If prevNote <> "" Then Exec($"INSERT INTO {site}.jc202611 (jc_saup, jc_weibgu, jc_chart, jc_yuhyung, jc_jinchal, jc_ymd, jc_dd, jc_dup, jc_chgubun, jc_spgubun, jc_spcode, jc_chamgo) VALUES ('01', '1', '{chart}', '11', 'D1', '20261102', '02', 1, '1', '1', 'MT001', '{prevNote}')")
    End Sub

    ''' <summary>The screen made as the host makes it, searched for December 2026.</summary>
    Private Shared Function Open() As ComPublic.frmBatchChamgo
        Dim f As New ComPublic.frmBatchChamgo
        ' The presenter is made with the form and a user but not kept; the tests act only through
        ' the form's controls.
        Dim presenter As New ComPublic.BatchChamgoPresenter(f, New cspVarSetup.clsVarSetup.userRecord With {.ID = "u1"})
        f.Show()
        ' Set after Show and before the search click, to a day inside December 2026, the month
        ' that Patient fills.
        f.SearchDate = #2026-12-14#
        Click(f, "btnSearch")
        Return f
    End Function

    Private Shared Sub Click(f As Control, name As String)
        ' Find with True also searches nested controls; indexing (0) throws when no control has
        ' the name.
        CType(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function Sheet(f As Control, Optional name As String = "spr") As SheetView
        ' The default name is the main grid; the delete test passes the ChamgoAdd1 child instead,
        ' whose grid has the same name.
        Return CType(f.Controls.Find(name, True)(0), FpSpread).Sheets(0)
    End Function

    ''' <summary>The grid row of the chart: its cells by column label (chart, previous and this month's notes).</summary>
    Private Shared Function RowOf(s As SheetView, chart As String) As Integer
        ' First throws when the chart is not listed, so a missing patient fails here before any
        ' cell assertion.
        Return Enumerable.Range(0, s.RowCount).First(Function(r) CStr(s.Cells(r, s.Columns("차트번호").Index).Value) = chart)
    End Function

    Private Shared Function Cell(s As SheetView, row As Integer, col As String) As String
        ' CStr of an empty cell gives Nothing, which is why a caller wraps it with If(..., "").
        Return CStr(s.Cells(row, s.Columns(col).Index).Value)
    End Function

    ''' <summary>Answers the dialogs that the save path asks (agree, yes, ok) while the action runs.</summary>
    Friend Shared Sub Answering(action As Action)
        ' Korean and English captions are both listed so each dialog is answered whichever caption
        ' it carries.
        Dialogs.Answering(action, Press("동의", "Yes", "OK", "확인"))
    End Sub

    Private Shared Function NotesOf(chart As String) As List(Of JcModel)
        ' Reads the December 2026 notes of weibgu '1' and type '11', as Patient writes them; the
        ' final False limits the result to batch notes.
        Return New ComPublic.JcRepository("01").GetMChamgos("20261201", "20261231", chart, "1", "11", "", False)
    End Function

    <Fact>
    Public Sub TheMonthsInpatientsAreListedWithWardDoctorAndLastMonthsNote()
        Patient("P2B0001", "11월 지속 치료")
        Dim f = Open()
        Dim s = Sheet(f), r = RowOf(s, "P2B0001")
        Assert.Equal("환자P2B0001", Cell(s, r, "수진자명"))
        ' Only the first space-separated token of 진료실 is compared, the doctor code.
        Assert.Equal("D1", Split(Cell(s, r, "진료실"), " ")(0))
        Assert.Equal("MT001", Cell(s, r, "전월코드"))
        Assert.Equal("11월 지속 치료", Cell(s, r, "전월내용"))
        Assert.Equal("", If(Cell(s, r, "당월코드"), ""))
        f.Close()
    End Sub

    <Fact>
    Public Sub RepeatCopiesLastMonthsNoteToTheCheckedPatient_AndShowsItAgain()
        Patient("P2B0002", "전월 참고 반복")
        Dim f = Open()
        Dim s = Sheet(f)
        ' Ticking column C is what selects the patient for the repeat.
        s.Cells(RowOf(s, "P2B0002"), s.Columns("C").Index).Value = True
        Answering(Sub() Click(f, "btnRepeat"))
        Dim n = NotesOf("P2B0002").Single()
        ' The copy is dated the first day of the month, 20261201, and keeps the November code and
        ' text.
        Assert.Equal(("20261201", "MT001", "전월 참고 반복"), (n.Ymd, n.Spcode, n.Chamgo))
        s = Sheet(f)
        Assert.Equal("전월 참고 반복", Cell(s, RowOf(s, "P2B0002"), "당월내용"))
        ' Repeating again in overwrite mode writes over the same note, in the note table and the order history alike.
        s.Cells(RowOf(s, "P2B0002"), s.Columns("C").Index).Value = True
        Answering(Sub() Click(f, "btnRepeat"))
        Assert.Single(NotesOf("P2B0002"))
        ' Exactly one dd row of gubun 'A' for MT001 means the second repeat added no other. The dd
        ' table is read from the DBDir database, not the site schema.
        Assert.Equal(1, CInt(My_SELECT(DbConnection, "SELECT COUNT(*) FROM dd WHERE dd_chart = 'P2B0002' AND dd_gubun = 'A' AND dd_code = 'MT001'", WSREC.DBDir).Rows(0)(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub BulkNoteIsSavedForTheCheckedPatientsOnly()
        ' P2B0004 is listed but never ticked, so it must end without a note.
        Patient("P2B0003") : Patient("P2B0004")
        Dim f = Open()
        Dim s = Sheet(f)
        s.Cells(RowOf(s, "P2B0003"), s.Columns("C").Index).Value = True
        ' The input dialog (frmChamgoInput through clsComPublic.ShowChamgoInput) is filled when it opens.
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of ComPublic.frmChamgoInput).FirstOrDefault()
                               ' Ticks before the dialog appears, or after it closes, do nothing.
                               If d Is Nothing OrElse Not d.Visible Then Return
                               Dim edit = d.Controls.Find("chamgoEdit", True)(0)
                               ' Late-bound, since edit is only typed as Control here.
                               CallByName(edit, "Code", CallType.Let, "MT056")
                               edit.Text = "일괄 참고"
                               Click(d, "btnInput")
                           End Sub
        t.Start()
        Answering(Sub() Click(f, "btnInput"))
        ' Stopped at once so it cannot act on a later dialog.
        t.Stop()
        Dim n = NotesOf("P2B0003").Single()
        ' D1 matches the doctor given in the ward and visit rows.
        Assert.Equal(("MT056", "일괄 참고", "D1"), (n.Spcode, n.Chamgo, n.Jinchal))
        Assert.Empty(NotesOf("P2B0004"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ChosenNotesOfOnePatientAreDeleted()
        Patient("P2B0005")
        Dim repo As New ComPublic.JcRepository("01")
        For Each code In {"MT056", "MT057"}
            Dim jc As New JcModel With {.Saup = "01", .Weibgu = "1", .Chart = "P2B0005", .Yuhyung = "11", .Jinchal = "D1", .Ymd = "20261203",
                                        .Dd = "03", .Chgubun = "1", .Spgubun = "1", .Spcode = code, .Chamgo = code & " 내용"}
            ' True asks for the next free place of the day, so the two notes of 20261203 get
            ' places 1 and 2.
            repo.SetJcModelDataBySetting(jc, True) : repo.Save(jc)
        Next
        Dim f = Open()
        Dim s = Sheet(f)
        ' A double click on the patient opens the note editor (ChamgoAdd) for the month.
        f.GetType().GetMethod("spr_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f,
            {Nothing, New CellClickEventArgs(Nothing, RowOf(s, "P2B0005"), 1, 0, 0, MouseButtons.Left, False, False)})
        Dim add = f.Controls.Find("ChamgoAdd1", True)(0)
        Dim notes = Sheet(add)
        ' The note to delete is picked by its 명세서코드, not by its position.
        Dim r = Enumerable.Range(0, notes.RowCount).First(Function(i) CStr(notes.Cells(i, notes.Columns("명세서코드").Index).Value) = "MT057")
        notes.Cells(r, notes.Columns("C").Index).Value = True
        Answering(Sub() Click(add, "btnDelete"))
        Assert.Equal("MT056", NotesOf("P2B0005").Single().Spcode)
        f.Close()
    End Sub
End Class
