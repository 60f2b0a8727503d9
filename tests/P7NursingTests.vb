Imports Xunit
Imports cspModCommon
Imports cspVarSetup.clsVarSetup
Imports ComPublic
Imports ComPublic.modEMRWardRecord

''' <summary>The main window as the nursing screens read it (Public_Main).</summary>
Public Class P7Host
    Public Gan As GanhoRec
    ''' <summary>
    ''' The note-saving test expects this ID, not the Name, in ns_username. Other tests build a
    ''' fresh P7Host only to reuse this user record.
    ''' </summary>
    Public mUsrR As New userRecord With {.ID = "t7nurse", .Name = "간호사", .aInsert = "1"}
    Public EMRSIGN As Integer = 0
    Public EMRSignAuto As String = ""
    Public EMRSignFile As String = ""
    Public PGNAME As String = "병동기록지"
End Class

''' <summary>The main window as the line-entry notes see it: what the bundle list sends (IPublicMainBy) goes to the open notes.</summary>
Public Class P7NotesHost
    Inherits P7Host
    Implements IPublicMainBy
    ''' <summary>
    ''' This must be set after the form is built and before anything calls Read_Nurse, as
    ''' BundlePhraseDoubleClicked_GoesToTheEntryLines does. While it is Nothing, either Read_Nurse
    ''' overload throws a NullReferenceException.
    ''' </summary>
    Public Notes As frmNurseRecords

    ''' <summary>
    ''' Forwards the single-string form to the open notes' CodeRecord and adds nothing of its own.
    ''' </summary>
    Public Sub Read_Nurse(chk As String, nurseString As String) Implements IPublicMainBy.Read_Nurse
        Notes.CodeRecord(chk, nurseString)
    End Sub

    ''' <summary>
    ''' Forwards to CodeRecord2. The entry tests below show that the first string lands in the
    ''' problem column and the second in the activity column.
    ''' </summary>
    Public Sub Read_Nurse(chk As String, nurseString1 As String, nurseString2 As String) Implements IPublicMainBy.Read_Nurse
        Notes.CodeRecord2(chk, nurseString1, nurseString2)
    End Sub

    ''' <summary>
    ''' Every call returns False, whatever record is passed.
    ''' </summary>
    Public Function Read_HistoryToNurse(ddR As cspCalculateStructure.clsCalculateStructure.ddRecord) As Boolean Implements IPublicMainBy.Read_HistoryToNurse
        Return False
    End Function
End Class

''' <summary>
''' Every test runs against the live database through Exec and My_SELECT. Each one uses its own
''' chart number and first deletes that chart's rows, so reruns start empty and no two tests read
''' each other's rows.
''' </summary>
Public Class P7NursingTests
    ''' <summary>
    ''' Controls.Find with True searches all descendants, and the first match is taken. If no
    ''' control has the name, indexing the empty array throws IndexOutOfRangeException. If the match
    ''' is another type, CType throws InvalidCastException.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub InspectionForm_Save_WritesTheNursingNoteAndTheCheckedItems()
        ' Relies on Exec running two semicolon-separated statements in one call, clearing both ns
        ' and nsdrg for this chart.
        Exec("DELETE FROM ns WHERE ns_chart = 'T7INS01'; DELETE FROM nsdrg WHERE nsd_chart = 'T7INS01'")
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "T7INS01", .Ymd = "20261211", .Suname = "검사환자",
            .Sex = "2", .Nai = "80", .Ibymd = "20261201", .Teymd = "", .Yuhyung = "", .Jinchal = "", .bsCode = "", .Jumin = ""}}
        ' The box text starts with the shift letter. The assertion on ns_shift expects only "D" to
        ' be stored.
        Dim shift As New TextBox With {.Text = "D 데이"}
        ' The initializer assigns Public_Main after the constructor has run, so the constructor
        ' itself never sees the host.
        Dim f As New InspectionForm(shift) With {.Public_Main = host}
        ' The control sits in a shown window so its children get handles and layout as on screen.
        ' The nothing-checked test further down saves without a window.
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        ' Ticking the criterion and filling txt_C5A should produce exactly one nsdrg row, coded
        ' "C-5-A" and holding the typed text.
        Find(Of CheckBox)(f, "CriterionACheckBox").Checked = True
        Find(Of Control)(f, "txt_C5A").Text = "야간 배회"

        Assert.True(f.nsDRGSave("20261211", shift))

        ' The ns_dc <> '1' filter drops discontinued rows. The row-cleared test shows that
        ' clearing a note sets ns_dc to '1' instead of deleting it.
        Dim ns = My_SELECT(DbConnection, "SELECT * FROM ns WHERE ns_chart = 'T7INS01' AND ns_dc <> '1'", WSREC.DBDir)
        Assert.Equal(1, ns.Rows.Count)
        ' Appending "" turns a DBNull column into an empty string, so Contains and Equal compare
        ' text rather than throwing.
        Assert.Contains("[인지기능-행동증상]", ns.Rows(0)("ns_neyong1") & "")
        Assert.Equal("D", ns.Rows(0)("ns_shift") & "")
        Dim drg = My_SELECT(DbConnection, "SELECT * FROM nsdrg WHERE nsd_chart = 'T7INS01'", WSREC.DBDir)
        Assert.Equal(1, drg.Rows.Count)
        Assert.Equal("C-5-A", drg.Rows(0)("nsd_code") & "")
        Assert.Equal("야간 배회", drg.Rows(0)("nsd_value") & "")
        ' The nsdrg row points back at its note through nsd_nsauto. Converting both sides with
        ' CDbl lets values of different numeric types compare equal.
        Assert.Equal(CDbl(ns.Rows(0)("ns_auto")), CDbl(drg.Rows(0)("nsd_nsauto")))
        w.Close()
    End Sub

    <Fact>
    Public Sub InspectionForm_Save_APatientNameWithAnApostrophe_SavesTheNoteAndTheCheckedItems()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7INS04'; DELETE FROM nsdrg WHERE nsd_chart = 'T7INS04'")
        ' The apostrophe in Suname makes the save carry a quote character through to both tables.
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "T7INS04", .Ymd = "20261211", .Suname = "O'Neil", .Sex = "1", .Nai = "70"}}
        Dim shift As New TextBox With {.Text = "D 데이"}
        Dim f As New InspectionForm(shift) With {.Public_Main = host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        Find(Of Control)(f, "txt_Problem").Text = "통증 호소"
        Find(Of CheckBox)(f, "CriterionACheckBox").Checked = True

        Assert.True(f.nsDRGSave("20261211", shift))
        w.Close()
        ' ORDER BY ns_auto fixes the row order, so the expected array can be compared with the
        ' selected sequence element by element.
        Assert.Equal({"O'Neil", "O'Neil"}, My_SELECT(DbConnection, "SELECT ns_suname FROM ns WHERE ns_chart = 'T7INS04' ORDER BY ns_auto", WSREC.DBDir).Rows.Cast(Of DataRow).Select(Function(r) r(0) & ""))
        Assert.Equal("O'Neil", My_SELECT(DbConnection, "SELECT nsd_suname FROM nsdrg WHERE nsd_chart = 'T7INS04'", WSREC.DBDir).Rows(0)(0) & "")
    End Sub

    <Fact>
    Public Sub InspectionForm_Save_StoresThePatientsSexAndAgeWithTheCheckedItems()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7INS03'; DELETE FROM nsdrg WHERE nsd_chart = 'T7INS03'")
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "T7INS03", .Ymd = "20261211", .Suname = "검사환자", .Sex = "2", .Nai = "80"}}
        Dim shift As New TextBox With {.Text = "D 데이"}
        Dim f As New InspectionForm(shift) With {.Public_Main = host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        Find(Of CheckBox)(f, "CriterionACheckBox").Checked = True

        Assert.True(f.nsDRGSave("20261211", shift))
        w.Close()
        Dim drg = My_SELECT(DbConnection, "SELECT nsd_sex, nsd_nai FROM nsdrg WHERE nsd_chart = 'T7INS03'", WSREC.DBDir)
        ' Joining the two columns with "|" lets one assertion cover both sex and age.
        Assert.Equal("2|80", drg.Rows(0)("nsd_sex") & "|" & drg.Rows(0)("nsd_nai"))
    End Sub

    <Fact>
    Public Sub InspectionForm_ImportOfTheChecklist_FillsTheFormFromThePatientsLatestRow()
        ' The chart gets two ltcdrglist rows, and only the second carries the values asserted
        ' below. The test therefore fails if the import reads the first row, whose ldl_c5_a of '2'
        ' would show a different text.
        Exec("DELETE FROM ltcdrglist WHERE ldl_chart = 'H25INS01';" &
             "INSERT INTO ltcdrglist (ldl_chart, ldl_c5_a) VALUES ('H25INS01', '2'); INSERT INTO ltcdrglist (ldl_chart, ldl_c5_a, ldl_c5_c, ldl_d1) VALUES ('H25INS01', '1', '3', '4')")
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "H25INS01", .Ymd = "20261214", .Suname = "점검환자"}}
        Dim f As New InspectionForm(New TextBox With {.Text = "D 데이"}) With {.Public_Main = host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        ' PerformClick only raises Click when the button can be selected, which is why the form
        ' was shown first.
        Find(Of Button)(f, "btnGetLtcdrg").PerformClick()
        Dim got = $"{Find(Of Control)(f, "txt_C5A").Text}|{Find(Of Control)(f, "txt_C5C").Text}|" &
                  $"{cspModComSpread.modComSpread.CellX(Find(Of FarPoint.Win.Spread.FpSpread)(f, "sprD").Sheets(0), 0, "전적인도움").Value}"
        w.Close()
        ' Expected result: ldl_c5_a '1' shows as "가끔", ldl_c5_c '3' shows as "매우자주", and ldl_d1
        ' '4' ticks the "전적인도움" cell of sprD.
        Assert.Equal("가끔|매우자주|True", got)
    End Sub

    <Fact>
    Public Sub InspectionForm_Save_WithNothingCheckedWritesNoNote()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7INS02'; DELETE FROM nsdrg WHERE nsd_chart = 'T7INS02'")
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "T7INS02", .Ymd = "20261211", .Suname = "검사환자"}}
        ' A bare "N" shift box is enough here, because with nothing ticked no row is written.
        Dim shift As New TextBox With {.Text = "N"}
        Dim f As New InspectionForm(shift) With {.Public_Main = host}

        ' With nothing checked, the save still reports True, yet the two queries below find no row
        ' in ns or nsdrg.
        Assert.True(f.nsDRGSave("20261211", shift))
        Assert.Equal(0, My_SELECT(DbConnection, "SELECT 1 FROM ns WHERE ns_chart = 'T7INS02'", WSREC.DBDir).Rows.Count)
        Assert.Equal(0, My_SELECT(DbConnection, "SELECT 1 FROM nsdrg WHERE nsd_chart = 'T7INS02'", WSREC.DBDir).Rows.Count)
    End Sub

    <Fact>
    Public Sub KeywordSearch_HandsTheMonthBeforeTheDateAndTheTrimmedKeywordsToTheCaller()
        Dim got As Object() = Nothing
        ' The callback stores the start date, end date and keyword list in got, so the test can
        ' inspect what the search handed to its caller.
        Dim loader As Action(Of Date, Date, List(Of String)) = Sub(s, e, k) got = {s, e, k}
        Dim owner As New Form
        owner.Show()
        clsKeyword.Search("20261215", owner, loader, "간호기록 검색")
        ' Search opens a frmNurseRecordSearch. Last() takes the newest open one, in case earlier
        ' tests left others open.
        Dim f = Application.OpenForms.OfType(Of frmNurseRecordSearch).Last()
        ' Comma-separated input with padding and an empty entry. The expected list shows that each
        ' piece is trimmed and the blank one dropped, leaving two keywords.
        Find(Of Control)(f, "txtKeyword").Text = " 낙상, ,욕창 "
        Find(Of Button)(f, "btnSearch").PerformClick()

        ' got stays Nothing unless clicking btnSearch actually invoked the loader.
        Assert.NotNull(got)
        ' Expected range: from the same day of the previous calendar month up to the date passed
        ' to Search itself.
        Assert.Equal(#2026-11-15#, CDate(got(0)).Date)
        Assert.Equal(#2026-12-15#, CDate(got(1)).Date)
        Assert.Equal({"낙상", "욕창"}, DirectCast(got(2), List(Of String)).ToArray())
        owner.Close()
    End Sub

    Private Shared Function Notes(f As Control) As FarPoint.Win.Spread.FpSpread
        Return Find(Of FarPoint.Win.Spread.FpSpread)(f, "sprNurseRecord")
    End Function

    ''' <summary>
    ''' Each call builds a brand-new frmNurseRecords. Reopening therefore reads the notes back from
    ''' the database, not from an earlier grid.
    ''' </summary>
    Private Shared Function OpenNotes(host As P7Host, chart As String, ymd As String, Optional weibgu As String = "1") As frmNurseRecords
        Dim f As New frmNurseRecords(0) With {.Public_Main = host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        ' Environment_Setting hands over the user, shift box, chart, name and date before mSearch
        ' loads that chart's notes for the date. weibgu defaults to "1".
        f.Environment_Setting(False, host.mUsrR, 0, "", "", New ComboBox With {.Text = "D"}, "01", weibgu, chart, "간호환자", "", ymd, "", "1", "80", ymd, "", "", "")
        f.mSearch()
        Return f
    End Function

    <Fact>
    Public Sub NurseRecords_NoteWrittenSavedAndShownOnReopen()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7NS01'")
        Dim host As New P7Host
        Dim f = OpenNotes(host, "T7NS01", "20261210")
        With Notes(f).Sheets(0)
            ' The time is typed with a colon. The assertion on ns_time expects it stored as the
            ' four digits "1030".
            .Cells(0, .Columns("시간").Index).Value = "10:30"
            .Cells(0, .Columns("간호문제").Index).Value = "낙상 위험"
            .Cells(0, .Columns("간호활동").Index).Value = "침상 난간 올림"
        End With
        Assert.True(f.mSave(True))

        Dim ns = My_SELECT(DbConnection, "SELECT * FROM ns WHERE ns_chart = 'T7NS01' AND ns_dc <> '1'", WSREC.DBDir)
        Assert.Equal(1, ns.Rows.Count)
        Assert.Equal("1030", ns.Rows(0)("ns_time") & "")
        Assert.Equal("t7nurse", ns.Rows(0)("ns_username") & "")
        ' A second OpenNotes on the same chart and date shows the saved problem and activity in
        ' the first row.
        With Notes(OpenNotes(host, "T7NS01", "20261210")).Sheets(0)
            Assert.Equal("낙상 위험", .Cells(0, .Columns("간호문제").Index).Text)
            Assert.Equal("침상 난간 올림", .Cells(0, .Columns("간호활동").Index).Text)
        End With
    End Sub

    <Fact>
    Public Sub NurseRecords_RowClearedInTheGridIsDiscontinuedNotDeleted()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7NS02'")
        ' Seeds one live note, with ns_dc '0', for the form to load.
        Exec("INSERT INTO ns (ns_saup, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_neyong2, ns_username, ns_dc) VALUES ('01', 'T7NS02', '20261210', '0900', '통증', '진통제 투여', 't7nurse', '0')")
        Dim f = OpenNotes(New P7Host, "T7NS02", "20261210")
        ' Hiding the first grid row is how the test clears it. After the save, the row still
        ' exists in ns, with ns_dc set to '1'.
        Notes(f).Sheets(0).Rows(0).Visible = False
        Assert.True(f.mSave(True))
        Assert.Equal("1", My_SELECT(DbConnection, "SELECT ns_dc FROM ns WHERE ns_chart = 'T7NS02'", WSREC.DBDir).Rows(0)(0) & "")
    End Sub

    <Fact>
    Public Sub NurseRecords2_TabsShowInpatientAndOutpatientNotes()
        ' The chart is cleared from both ns and nso, because the test seeds one row in each.
        Exec("DELETE FROM ns WHERE ns_chart = 'T7NS03'; DELETE FROM nso WHERE ns_chart = 'T7NS03'")
        Exec("INSERT INTO ns (ns_saup, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_dc, ns_etc4) VALUES ('01', 'T7NS03', '20261209', '0800', '입원 기록', '0', '')")
        Exec("INSERT INTO nso (ns_saup, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_dc, ns_etc4) VALUES ('01', 'T7NS03', '20261209', '0900', '외래 기록', '0', '')")
        Dim f As New frmNurseRecords2
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        ' The fourth argument picks the source. With "1" the grids show only the ns row, and with
        ' "2" only the nso row, as the assertions below check.
        f.SetData(New P7Host().mUsrR, "T7NS03", "20261210", "1")
        f.MSearch()
        Dim ib = TextOf(f)
        f.SetData(New P7Host().mUsrR, "T7NS03", "20261210", "2")
        f.MSearch()
        Dim we = TextOf(f)
        Assert.Contains("입원 기록", ib) : Assert.DoesNotContain("외래 기록", ib)
        Assert.Contains("외래 기록", we) : Assert.DoesNotContain("입원 기록", we)
        w.Close()
    End Sub

    ''' <summary>The text of the sheets shown (the active sheet of each note grid).</summary>
    Private Shared Function TextOf(f As Control) As String
        Dim sb As New Text.StringBuilder
        ' Reads both grid names, since a form may hold either or both. A name that is absent adds
        ' nothing, because Find returns an empty array.
        For Each sp In f.Controls.Find("sprNurseRecord", True).Concat(f.Controls.Find("sprNurseRecord1", True)).Cast(Of FarPoint.Win.Spread.FpSpread)()
            ' Only the active sheet of each grid is read, so rows on hidden sheets never reach the
            ' assertions.
            For Each sh In {sp.ActiveSheet}
                For r = 0 To sh.RowCount - 1
                    For c = 0 To sh.ColumnCount - 1
                        sb.Append(sh.Cells(r, c).Text).Append("|")
                    Next
                Next
            Next
        Next
        Return sb.ToString()
    End Function

    <Fact>
    Public Sub NurseRecordLoad_ImportantOnlyFilterKeepsTheFlaggedNotes()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7NS04'")
        ' Two notes on the same day, and only the first carries ns_etc4 '1'. That flag is what the
        ' important-only filter should keep.
        Exec("INSERT INTO ns (ns_saup, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_dc, ns_etc4) VALUES ('01', 'T7NS04', '20261208', '0800', '중요 관찰', '0', '1'), ('01', 'T7NS04', '20261208', '0900', '일반 관찰', '0', '')")
        Call New clsComPublic().NurseRecordLoad(New P7Host().mUsrR, "01", "1", "T7NS04", "간호환자", "", "20261210", "", "20261201")
        ' NurseRecordLoad opens its own frmNurseRecordLoad, and the test picks up the newest one.
        Dim f = Application.OpenForms.OfType(Of frmNurseRecordLoad).Last()
        ' Processes pending window messages before the grid text is read.
        Application.DoEvents()
        Dim all = TextOf(f)
        ' Ticking the box is enough to refilter: no search is called before the grid is read
        ' again.
        Find(Of CheckBox)(f, "chkImportant").Checked = True
        Dim important = TextOf(f)
        Assert.Contains("일반 관찰", all) : Assert.Contains("중요 관찰", all)
        Assert.Contains("중요 관찰", important) : Assert.DoesNotContain("일반 관찰", important)
        f.Close()
    End Sub

    <Fact>
    Public Sub NsBatchAdd_OneNoteSavedForEachChosenPatient()
        Exec("DELETE FROM ns WHERE ns_chart IN ('T7NB01', 'T7NB02')")
        Dim b As New frmNsBatchAdd
        Dim w As New Form : w.Controls.Add(b) : w.Show()
        b.BaseSetting(New P7Host().mUsrR, 0, "", "")
        ' The two patients are added with different dates. Each saved note is expected to carry
        ' its own patient's date.
        b.pListAdd("01", "20261210", "T7NB01", "일괄환자1", "", "", "1", "70", "20261201", "", "")
        b.pListAdd("01", "20261211", "T7NB02", "일괄환자2", "", "", "2", "75", "20261201", "", "")
        b.pListAdd("01", "20261211", "T7NB02", "일괄환자2", "", "", "2", "75", "20261201", "", "")
        Find(Of Control)(b, "txtNeyong1").Text = "수면 양호"
        Find(Of Control)(b, "txtNeyong2").Text = "관찰함"
        Find(Of Button)(b, "btnSave").PerformClick()

        ' Ordering by ns_chart puts T7NB01 in row 0 and T7NB02 in row 1.
        Dim ns = My_SELECT(DbConnection, "SELECT ns_chart, ns_ymd, ns_neyong1 FROM ns WHERE ns_chart IN ('T7NB01', 'T7NB02') ORDER BY ns_chart", WSREC.DBDir)
        Assert.Equal(2, ns.Rows.Count)
        Assert.Equal("20261210", ns.Rows(0)("ns_ymd") & "")
        Assert.Equal("20261211", ns.Rows(1)("ns_ymd") & "")
        Assert.Equal("수면 양호", ns.Rows(1)("ns_neyong1") & "")
        w.Close()
    End Sub

    <Fact>
    Public Sub NsBatchAdd_InLineEntry_APhraseHandedBackKeepsItsProblemAndItsActivity()
        ' WSREC.GanhoGubun is shared state. It is saved here and restored in the Finally block, so
        ' a failing assertion cannot leave "1" behind for other tests.
        Dim was = WSREC.GanhoGubun
        WSREC.GanhoGubun = "1"
        Try
            Dim b As New frmNsBatchAdd
            Dim w As New Form : w.Controls.Add(b) : w.Show()
            b.BaseSetting(New P7Host().mUsrR, 0, "", "")
            ' CodeRecord2 on the batch form stacks the two strings down one column: the problem in
            ' row 0 and the activity in row 1 of sprNeyong1.
            b.CodeRecord2("1", "낙상 위험", "침상 난간 올림")
            With Find(Of FarPoint.Win.Spread.FpSpread)(b, "sprNeyong1").Sheets(0)
                Assert.Equal("낙상 위험|침상 난간 올림", .Cells(0, 0).Text & "|" & .Cells(1, 0).Text)
            End With
            w.Close()
        Finally
            WSREC.GanhoGubun = was
        End Try
    End Sub
End Class

Public Class P7NursingEntryTests
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub BundleButton_OpensTheNursingCodeListWithTheBundles()
        ' Puts a single code row under cc_gubun '07', which the bundle list is expected to show.
        Exec("DELETE FROM cc WHERE cc_gubun = '07' AND cc_code = '7901'")
        Exec("INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_myung2, cc_etc1, cc_jinchal) VALUES ('07', '7901', '욕창 관찰', '', '욕창 관찰', '')")
        Dim f As New frmNurseRecords(1) With {.Public_Main = New P7Host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        Find(Of Button)(f, "btnCC").PerformClick()
        Dim code = Application.OpenForms.OfType(Of frmNurseCode).Last()
        Dim texts As New Text.StringBuilder
        ' Every sheet is scanned, not just the active one, so the bundle is found whichever tab
        ' lists it.
        For Each sh As FarPoint.Win.Spread.SheetView In Find(Of FarPoint.Win.Spread.FpSpread)(code, "sprCode").Sheets
            For r = 0 To sh.RowCount - 1
                For c = 0 To sh.ColumnCount - 1
                    texts.Append(sh.Cells(r, c).Text).Append("|")
                Next
            Next
        Next
        Assert.Contains("욕창 관찰", texts.ToString())
        code.Close() : w.Close()
    End Sub

    <Fact>
    Public Sub BundlePhraseDoubleClicked_GoesToTheEntryLines()
        Exec("DELETE FROM cc WHERE cc_gubun = '07' AND cc_code = '7902'")
        Exec("INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_myung2, cc_etc1, cc_jinchal) VALUES ('07', '7902', '체위 변경', '', '체위변경', '')")
        ' This host forwards Read_Nurse to its Notes, so it needs Notes pointing at the form under
        ' test before the double-click.
        Dim host As New P7NotesHost
        Dim f As New frmNurseRecords(1) With {.Public_Main = host}
        host.Notes = f
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        Find(Of Button)(f, "btnCC").PerformClick()
        Dim code = Application.OpenForms.OfType(Of frmNurseCode).Last()
        Dim spr = Find(Of FarPoint.Win.Spread.FpSpread)(code, "sprCode"), sh = spr.ActiveSheet
        ' The row is found by its code column rather than by position, because other cc rows may
        ' come before it.
        sh.SetActiveCell(Enumerable.Range(0, sh.RowCount).First(Function(r) sh.Cells(r, sh.Columns("코드").Index).Text = "7902"), 0)
        ' the user's double-click on that row
        Application.DoEvents()
        ' The spread here holds a DataGridView child, and the double-click is raised on that inner
        ' grid.
        Dim grid = spr.Controls.OfType(Of DataGridView)().First()
        ' OnCellMouseDoubleClick is protected, so reflection calls it. That raises
        ' CellMouseDoubleClick for column 0 of the active row with a left-button, two-click mouse
        ' event.
        grid.GetType().GetMethod("OnCellMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid,
            {New DataGridViewCellMouseEventArgs(0, sh.ActiveRowIndex, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))})

        ' The chosen phrase is expected to reach the entry lines through P7NotesHost.Read_Nurse
        ' and CodeRecord2.
        Assert.Equal("체위 변경", Find(Of FarPoint.Win.Spread.FpSpread)(f, "sprNeyong1").Sheets(0).Cells(0, 0).Text)
        code.Close() : w.Close()
    End Sub

    <Fact>
    Public Sub PhraseHandedBackByTheHost_GoesToANewTimedRowAfterTheLastNote()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7NS05'")
        ' One existing note, so the handed-back phrase has a row to follow.
        Exec("INSERT INTO ns (ns_saup, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_dc, ns_etc4) VALUES ('01', 'T7NS05', '20261210', '0800', '기존 기록', '0', '')")
        Dim f As New frmNurseRecords(0) With {.Public_Main = New P7Host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        f.Environment_Setting(False, New P7Host().mUsrR, 0, "", "", New ComboBox With {.Text = "D"}, "01", "1", "T7NS05", "간호환자", "", "20261210", "", "1", "80", "20261201", "", "", "")
        f.mSearch()
        ' Called directly on the form, as the host's three-argument Read_Nurse would.
        f.CodeRecord2("1", "낙상 위험", "침상 난간 올림")
        With CType(f.Controls.Find("sprNurseRecord", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
            Assert.Equal("기존 기록", .Cells(0, .Columns("간호문제").Index).Text)
            Assert.Equal("낙상 위험|침상 난간 올림", .Cells(1, .Columns("간호문제").Index).Text & "|" & .Cells(1, .Columns("간호활동").Index).Text)
            ' The new row's time cell must not be empty; the exact time is not checked.
            Assert.NotEqual("", .Cells(1, .Columns("시간").Index).Text)
        End With
        w.Close()
    End Sub

    <Fact>
    Public Sub QuickTime_HourThenMinuteHandsTheTimeToTheCaller()
        Dim got As String = Nothing
        ' Get_QuickTime opens a frmQuickTime and reports the chosen time through the callback.
        Call New clsComPublic().Get_QuickTime("간호기록시간", Sub(t) got = t, New Point(10, 10))
        Dim q = Application.OpenForms.OfType(Of frmQuickTime).Last()
        ' Looks for a button with the given caption among all FlowLayoutPanels. First throws if no
        ' button has that text.
        Dim press = Sub(text As String) q.Controls.OfType(Of FlowLayoutPanel)().SelectMany(Function(p) p.Controls.OfType(Of Button)()).First(Function(b) b.Text = text).PerformClick()
        press("30") ' a minute before any hour gives nothing
        Assert.Null(got)
        ' An hour followed by a minute hands back "HH:mm", here "09:30".
        press("09") : press("30")
        Assert.Equal("09:30", got)
    End Sub
End Class
