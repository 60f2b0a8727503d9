Imports Xunit
Imports cspModCommon
Imports cspVarSetup

''' <summary>
''' Every test runs against the live database. Each one seeds and clears only its own chart numbers,
''' so tests do not see each other's rows.
''' </summary>
Public Class P9TreatmentMedicationTests
    ''' <summary>
    ''' Seeds one patient with rows in it and ich, a doctor row, and a single jy order for AMOX
    ''' dosed TID. It also clears md, then opens the medication form through Reopen.
    ''' </summary>
    Private Shared Function Medication(chart As String) As ComPublic.frmMedication
        Db.Connect()
        ' CREATE TABLE … LIKE copies the structure of jr and jy into the monthly tables, in the
        ' database named by WSREC.JinryoDir plus "01". IF NOT EXISTS lets later calls reuse those
        ' tables. The order goes in with jy_jrauto 0 and is linked afterward.
        Exec($"DELETE FROM it WHERE it_chart = '{chart}'; INSERT INTO it (it_chart, it_ibymd, it_teymd, it_bscode, it_jinchal, it_dc, it_fymd) VALUES ('{chart}', '20261201', '', '301', 'D01', '0', '20261201');" &
             $"DELETE FROM ich WHERE ch_chart = '{chart}'; INSERT INTO ich (ch_chart, ch_ibymd, ch_startymd, ch_endymd, ch_kwamok) VALUES ('{chart}', '20261201', '20261201', '', '01');" &
             "DELETE FROM doctor WHERE doctor_code = 'P9M'; INSERT INTO doctor (doctor_code, doctor_saup, doctor_kwamok, doctor_ymd, doctor_jungji) VALUES ('P9M', '01', '01', '20200101', '');" &
             $"DELETE FROM md WHERE md_chart = '{chart}';" &
             $"CREATE TABLE IF NOT EXISTS {WSREC.JinryoDir}01.jr202612 LIKE jr; CREATE TABLE IF NOT EXISTS {WSREC.JinryoDir}01.jy202612 LIKE jy;" &
             $"DELETE FROM {WSREC.JinryoDir}01.jy202612 WHERE jy_chart = '{chart}';" &
             $"INSERT INTO {WSREC.JinryoDir}01.jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_gu, jy_wecode, jy_hcode, jy_mcode, jy_ilto, jy_haesu, jy_yongbup, jy_bs, jy_dc) " &
             $"VALUES (0, '01', '1', '{chart}', '11', 'D01', '20261210', 1, 'AMOX', '아목시실린', '1', 'W1', '03', '01', 1.5, 3, 'TID', '1', '0')")
        ' Inserts the jr row, then points the order at that row's jr_auto. The scalar subquery
        ' returns a single value only because this chart's jr rows were deleted just before.
        Exec($"DELETE FROM {WSREC.JinryoDir}01.jr202612 WHERE jr_chart = '{chart}'; INSERT INTO {WSREC.JinryoDir}01.jr202612 (jr_saup, jr_weibgu, jr_chart, jr_ymd, jr_yuhyung, jr_jinchal, jr_suname, jr_dc) VALUES ('01', '1', '{chart}', '20261210', '11', 'D01', '이환자', '0');" &
             $"UPDATE {WSREC.JinryoDir}01.jy202612 SET jy_jrauto = (SELECT jr_auto FROM {WSREC.JinryoDir}01.jr202612 WHERE jr_chart = '{chart}') WHERE jy_chart = '{chart}'")
        Return Reopen(chart)
    End Function

    ''' <summary>
    ''' The first sheet of sprActing holds the day's orders and their dose slots.
    ''' </summary>
    Private Shared Function Sheet(f As ComPublic.frmMedication) As FarPoint.Win.Spread.SheetView
        Return CType(f.Controls.Find("sprActing", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    <Fact>
    Public Sub Medication_TodaysOrderShowsWithItsDoseTimes_AndACheckedSlotIsSavedAndShownAgain()
        Dim f = Medication("P9T001"), s = Sheet(f)
        Dim row = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, s.Columns("코드").Index).Value & "" = "AMOX")
        ' A TID order is expected to show 09:00 in Time1 and 18:00 in Time3.
        Assert.Equal("09:00", s.Cells(row, s.Columns("Time1").Index).Value & "")
        Assert.Equal("18:00", s.Cells(row, s.Columns("Time3").Index).Value & "")
        ' Setting T1 to 1 should be stored as md_chk1 "1" by the save.
        s.Cells(row, s.Columns("T1").Index).Value = 1
        f.mSave(False)
        Assert.Equal("1", My_SELECT(DbConnection, "SELECT md_chk1 FROM md WHERE md_chart = 'P9T001'", WSREC.DBDir).Rows(0)(0) & "")
        Dim again = Sheet(Reopen("P9T001"))
        Dim r2 = Enumerable.Range(0, again.RowCount).First(Function(r) again.Cells(r, again.Columns("코드").Index).Value & "" = "AMOX")
        Assert.Equal(1, CInt(again.Cells(r2, again.Columns("T1").Index).Value))
        ' Nurse1 shows the Name of the user passed in Reopen, not its ID.
        Assert.Equal("김간호", again.Cells(r2, again.Columns("Nurse1").Index).Value & "")
    End Sub

    <Fact>
    Public Sub Medication_DeletingTheDaysRecordCancelsItsSlots_AndTheOrderShowsUncheckedAgain()
        Dim f = Medication("P9T106"), s = Sheet(f)
        s.Cells(Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, 0).Value & "" = "AMOX"), s.Columns("T1").Index).Value = 1
        f.mSave(False)
        ' The delete goes through P2BatchChamgoTests.Answering. Afterwards, md_dc for the chart is
        ' expected to be "1".
        P2BatchChamgoTests.Answering(Sub() f.mDelete())
        Assert.Equal("1", My_SELECT(DbConnection, "SELECT md_dc FROM md WHERE md_chart = 'P9T106'", WSREC.DBDir).Rows(0)(0) & "")
        Dim again = Sheet(Reopen("P9T106"))
        ' Once the day's record is cancelled, reopening shows the order's T1 slot back at 0.
        Assert.Equal(0, CInt(again.Cells(Enumerable.Range(0, again.RowCount).First(Function(r) again.Cells(r, 0).Value & "" = "AMOX"), again.Columns("T1").Index).Value))
    End Sub

    ''' <summary>Dose boxes clicked with the mouse: one click ticks a dose as given, a second click gives the third state.</summary>
    <Fact>
    Public Sub Medication_DoseBoxesClicked_AreSavedAsGivenByTheNurse_AndInTheThirdState()
        Dim f = Medication("P9T107"), s = Sheet(f)
        ' The form is shown and messages are processed so the grid is laid out.
        ' GetCellDisplayRectangle returns an empty rectangle for a cell that is not displayed.
        f.Show() : Application.DoEvents()
        Dim grid = f.Controls.Find("sprActing", True)(0).Controls.OfType(Of DataGridView)().First()
        Dim row = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, 0).Value & "" = "AMOX")
        ' T1 is clicked once and T2 twice. T1 should end at 1 with the nurse's name in md_user1,
        ' and T2 at 2.
        For Each c In {"T1", "T2", "T2"}
            Dim b = grid.GetCellDisplayRectangle(s.Columns(c).Index, row, False)
            ' Calls DataGridView's protected mouse handlers in down, up, click order. Integer
            ' division places the point at the centre of the cell.
            For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                GetType(DataGridView).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, b.X + b.Width \ 2, b.Y + b.Height \ 2, 0)})
            Next
        Next
        f.mSave(False)
        f.Close()
        ' CONCAT folds three columns into one string: 1, then the nurse's Name, then 2.
        Assert.Equal("1|김간호|2", My_SELECT(DbConnection, "SELECT CONCAT(md_chk1, '|', md_user1, '|', md_chk2) FROM md WHERE md_chart = 'P9T107'", WSREC.DBDir).Rows(0)(0) & "")
    End Sub

    Private Shared Function Reopen(chart As String) As ComPublic.frmMedication
        ' The user carries "1" in aSelect, aInsert and aDelete, and its Name is the one the dose
        ' assertions expect.
        Dim user As New clsVarSetup.userRecord With {.ID = "n1", .Name = "김간호", .aSelect = "1", .aInsert = "1", .aDelete = "1"}
        Dim f As New ComPublic.frmMedication
        ' Passes the same chart, order date and admission date that Medication seeded. mSearch
        ' then loads that day's orders.
        f.Environment_Setting(False, user, "01", chart, "이환자", "11", "D01", "20261210", "20261201", "301", "")
        f.mSearch()
        Return f
    End Function

    ''' <summary>The ward host as the treatment screens read it: the admitted patient (Gan), the user and the program name.</summary>
    Public Class Ward
        Public Gan As ComPublic.modEMRWardRecord.GanhoRec
        ''' <summary>
        ''' A TextBox rather than a string, so Patient sets its Text to the chart.
        ''' </summary>
        Public txt_chart As New TextBox
        Public PGNAME As String = "병동기록지"
        Public EMRSIGN As String = "0", EMRSignAuto As String = "0", EMRSignFile As String = "", PJINCHAL As String = ""
        Public mUsrR As New clsVarSetup.userRecord With {.ID = "n1", .Name = "김간호", .aInsert = "1"}
    End Class

    Private Shared Function Patient(chart As String, ymd As String) As Ward
        ' Fills every patient field the treatment forms read from Public_Main, with the admission
        ' date and ward code matching the seeded rows.
        Dim w As New Ward With {.Gan = New ComPublic.modEMRWardRecord.GanhoRec With {.Saup = "01", .Chart = chart, .Ymd = ymd, .Ibymd = "20261201", .Suname = "이환자", .Teymd = "", .Yuhyung = "11", .Jinchal = "D01", .bsCode = "301", .Sex = "F", .Nai = "40"}}
        w.txt_chart.Text = chart
        Return w
    End Function

    ''' <summary>
    ''' Sheet 0 holds the entry items. Sheet 1 holds the past records that HistoryLoad fills.
    ''' </summary>
    Private Shared Function Sheet(f As ComPublic.frmTreatment, i As Integer) As FarPoint.Win.Spread.SheetView
        Return CType(f.Controls.Find("TreatmentSpread", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(i)
    End Function

    Private Shared Function Treatment(w As Ward) As ComPublic.frmTreatment
        ' Public_Main is set in the initializer, before Environment_Setting, which takes no
        ' arguments and reads the patient from it.
        Dim f As New ComPublic.frmTreatment With {.Public_Main = w}
        f.Environment_Setting()
        f.mSearch()
        Return f
    End Function

    <Fact>
    Public Sub Treatment_ADayShiftsDoneItemIsSavedWithItsFourDigitTime_AndShowsAgainAndInThePastRecords()
        Db.Connect()
        Exec("DELETE FROM ntps WHERE ntps_ntpauto IN (SELECT ntp_auto FROM ntp WHERE ntp_chart = 'P9T101'); DELETE FROM ntp WHERE ntp_chart = 'P9T101';" &
             "DELETE FROM ntpcode WHERE ntpc_code = 'P9T1'; INSERT INTO ntpcode (ntpc_section, ntpc_sectionname, ntpc_dup, ntpc_code, ntpc_myung, ntpc_count, ntpc_feedback) VALUES ('P9', '드레싱', 1, 'P9T1', '상처 드레싱', 1, '0')")
        ' The patient's date is today, so the saved day-shift item appears both on reopening and
        ' in the past records.
        Dim w = Patient("P9T101", Format(Now, "yyyyMMdd"))
        Dim f = Treatment(w), s = Sheet(f, 0)
        Dim row = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, s.Columns("시행코드").Index).Value & "" = "P9T1")
        s.Cells(row, s.Columns("시행").Index).Value = True
        ' Only the time of day counts: the assertion expects "0900" in ntps_time.
        s.Cells(row, s.Columns("시간").Index).Value = #2026-12-10 09:00#
        f.mSave(False)
        ' The joined string is shift, check flag and four-digit time.
        Assert.Equal("D|1|0900", My_SELECT(DbConnection, "SELECT CONCAT(ntps_shift, '|', ntps_check, '|', ntps_time) FROM ntps JOIN ntp ON ntp_auto = ntps_ntpauto WHERE ntp_chart = 'P9T101' AND ntps_code = 'P9T1'", WSREC.DBDir).Rows(0)(0) & "")
        Dim again = Treatment(w), s2 = Sheet(again, 0)
        Dim r2 = Enumerable.Range(0, s2.RowCount).First(Function(r) s2.Cells(r, s2.Columns("시행코드").Index).Value & "" = "P9T1")
        Assert.True(CBool(s2.Cells(r2, s2.Columns("시행").Index).Value))
        Assert.Equal("09:00", s2.Cells(r2, s2.Columns("시간").Index).Text)
        again.HistoryLoad()
        ' The past-records sheet keeps its item rows from row 2 onward. Range(2, RowCount - 2)
        ' covers rows 2 through the last, and each row is matched on the item name in RowHeader
        ' column 1.
        Dim h = Sheet(again, 1), hr = Enumerable.Range(2, h.RowCount - 2).First(Function(r) h.RowHeader.Cells(r, 1).Value & "" = "상처 드레싱")
        Assert.Equal("09:00", h.Cells(hr, 3).Value & "")
    End Sub

    <Fact>
    Public Sub Treatment_ADoneItemWithoutATimeTakesTheSaveTime_AndAnotherShiftStartsFromTheCodeList()
        Db.Connect()
        Exec("DELETE FROM ntps WHERE ntps_ntpauto IN (SELECT ntp_auto FROM ntp WHERE ntp_chart = 'P9T102'); DELETE FROM ntp WHERE ntp_chart = 'P9T102';" &
             "DELETE FROM ntpcode WHERE ntpc_code = 'P9T2'; INSERT INTO ntpcode (ntpc_section, ntpc_sectionname, ntpc_dup, ntpc_code, ntpc_myung, ntpc_count, ntpc_feedback) VALUES ('P9', '드레싱', 2, 'P9T2', '배액관 관리', 1, '0')")
        Dim f = Treatment(Patient("P9T102", "20261210")), s = Sheet(f, 0)
        Dim row = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, s.Columns("시행코드").Index).Value & "" = "P9T2")
        s.Cells(row, s.Columns("시행").Index).Value = True
        ' No time was entered, so the save supplies one. Only its length is checked below, because
        ' the actual time depends on when the test runs.
        f.mSave(False)
        ' Switching cmbShift to the E shift and searching again should show the item unticked,
        ' taken fresh from the code list.
        f.Controls.Find("cmbShift", True)(0).Text = "E Evening"
        f.mSearch()
        Dim r2 = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, s.Columns("시행코드").Index).Value & "" = "P9T2")
        ' If(…, False) turns an empty cell into False before CBool.
        Assert.False(CBool(If(s.Cells(r2, s.Columns("시행").Index).Value, False)))
        Assert.Equal(4, (My_SELECT(DbConnection, "SELECT ntps_time FROM ntps JOIN ntp ON ntp_auto = ntps_ntpauto WHERE ntp_chart = 'P9T102' AND ntps_code = 'P9T2' AND ntps_shift = 'D'", WSREC.DBDir).Rows(0)(0) & "").Length)
    End Sub

    <Fact>
    Public Sub Treatment_PastRecordsShowEveryShiftOfADay_EachWithItsTimeAndNurse()
        Dim today = Format(Now, "yyyyMMdd")
        Exec("DELETE FROM ntps WHERE ntps_ntpauto IN (SELECT ntp_auto FROM ntp WHERE ntp_chart = 'P9T104'); DELETE FROM ntp WHERE ntp_chart = 'P9T104';" &
             "DELETE FROM ntpcode WHERE ntpc_code = 'P9T4'; INSERT INTO ntpcode (ntpc_section, ntpc_sectionname, ntpc_dup, ntpc_code, ntpc_myung, ntpc_count) VALUES ('P9', '드레싱', 1, 'P9T4', '욕창 드레싱', 1)")
        ' Seeds a day-shift and an evening-shift record with their times and nurses.
        For Each v In {({"D", "0900", "김간호"}), ({"E", "1830", "박간호"})}
            ' LAST_INSERT_ID() links each ntps row to the ntp row inserted just before it in the
            ' same Exec.
            Exec($"INSERT INTO ntp (ntp_chart, ntp_ibymd, ntp_ymd, ntp_shift, ntp_nurse) VALUES ('P9T104', '20261201', '{today}', '{v(0)}', '{v(2)}');" &
                 $"INSERT INTO ntps (ntps_ntpauto, ntps_shift, ntps_code, ntps_dup, ntps_check, ntps_time) VALUES (LAST_INSERT_ID(), '{v(0)}', 'P9T1', 1, '1', '{v(1)}')")
        Next
        Dim f = Treatment(Patient("P9T104", today))
        f.HistoryLoad()
        ' The last row of the past-records sheet carries each shift's nurse.
        Dim h = Sheet(f, 1), sign = h.RowCount - 1
        ' Each shift takes two columns: D uses columns 2 and 3, E uses 4 and 5. The time goes in
        ' the odd column of the item row (row 2), and the nurse in the even column of the last
        ' row.
        Assert.Equal("09:00|김간호|18:30|박간호", $"{h.Cells(2, 3).Value}|{h.Cells(sign, 2).Value}|{h.Cells(2, 5).Value}|{h.Cells(sign, 4).Value}")
    End Sub

    <Fact>
    Public Sub HerbalTreatment_TheHistoryTabAddsABlockOfEightColumnsForEachRecordWithEntries()
        ' Two ntp records on different days, but only the first has an ntps entry.
        Exec("DELETE FROM ntps WHERE ntps_ntpauto IN (SELECT ntp_auto FROM ntp WHERE ntp_chart = 'P9T105'); DELETE FROM ntp WHERE ntp_chart = 'P9T105';" &
             "INSERT INTO ntp (ntp_chart, ntp_ymd, ntp_shift) VALUES ('P9T105', '20261209', 'D'); INSERT INTO ntps (ntps_ntpauto, ntps_shift, ntps_code, ntps_check, ntps_time) VALUES (LAST_INSERT_ID(), 'D', 'H1', '1', '0930');" &
             "INSERT INTO ntp (ntp_chart, ntp_ymd, ntp_shift) VALUES ('P9T105', '20261210', 'D')")
        Dim f As New ComPublic.frmHTreatment With {.Public_Main = Patient("P9T105", "20261210")}
        Dim spr = CType(f.Controls.Find("spr_HTreatment", True)(0), FarPoint.Win.Spread.FpSpread)
        f.mSearch()
        ' Ten columns expected: one eight-column block for the single record with entries, plus
        ' two more. The empty record adds none.
        Assert.Equal(10, spr.Sheets(1).ColumnCount)
    End Sub

    <Fact>
    Public Sub HerbalMedication_TodaysRecordShowsEachDoseWithItsTimeAndResponsibleNurse()
        Db.Connect()
        Dim today = Format(Now, "yyyyMMdd")
        ' Seeds one dose row in hmd with the first dose already given, at "0930" by 박간호, and the
        ' other five unchecked.
        Exec($"DELETE FROM hmd WHERE md_chart = 'P9T103'; INSERT INTO hmd (md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_yscode, md_etc1, md_yongbup, md_chamgo, md_ilto, md_chk1, md_user1, md_time1, md_chk2, md_user2, md_time2, md_chk3, md_user3, md_time3, md_chk4, md_user4, md_time4, md_chk5, md_user5, md_time5, md_chk6, md_user6, md_time6, md_jyauto) " &
             $"VALUES ('01', 'P9T103', '20261201', '{today}', 1, 'H001', '보중익기탕', 'TID', '', 3, '1', '박간호', '0930', '0', '', '', '0', '', '', '0', '', '', '0', '', '', '0', '', '', 0)")
        Dim f As New ComPublic.frmHMedication With {.Public_Main = Patient("P9T103", today)}
        f.Environment_Setting()
        f.mSearch()
        Dim s = CType(f.Controls.Find("spr_HMedication", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        Assert.Equal("보중익기탕", s.Cells(0, s.Columns("처방명칭").Index).Value & "")
        Assert.True(CBool(s.Cells(0, s.Columns("c1").Index).Value))
        ' The stored "0930" is shown as "09:30".
        Assert.Equal("박간호|09:30", $"{s.Cells(0, s.Columns("간호사1").Index).Value}|{s.Cells(0, s.Columns("시간1").Index).Value}")
        Assert.False(CBool(s.Cells(0, s.Columns("c2").Index).Value))
        ' the responsible nurse signs the dose checked now, and the record is updated, not doubled
        s.Cells(0, s.Columns("c2").Index).Value = True
        s.Cells(0, s.Columns("시간2").Index).Value = "14:00"
        ' com_mNurse is not public, so reflection reads it. Its Text names the nurse who signs the
        ' newly checked dose.
        f.GetType().GetProperty("com_mNurse", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f).Text = "최간호"
        P2BatchChamgoTests.Answering(Sub() f.mSave())
        ' Single() throws unless exactly one hmd row exists, so the save must update the row in
        ' place. The new time "14:00" is stored as "1400".
        Dim row = My_SELECT(DbConnection, "SELECT md_chk1, md_chk2, md_user2, md_time2 FROM hmd WHERE md_chart = 'P9T103'", WSREC.DBDir).Rows.Cast(Of DataRow).Single()
        Assert.Equal("1|1|최간호|1400", $"{row(0)}|{row(1)}|{row(2)}|{row(3)}")
    End Sub

    <Fact>
    Public Sub HerbalMedication_ASecondSearchShowsTodaysRecordsOnce_WithNoBlankRowsBelow()
        Dim today = Format(Now, "yyyyMMdd")
        Exec($"DELETE FROM hmd WHERE md_chart = 'P9T108'; INSERT INTO hmd (md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_hcode, md_yscode, md_etc1, md_ilto, md_haesu) " &
             $"VALUES ('01', 'P9T108', '20261201', '{today}', 1, '03', 'H001', '보중익기탕', 3, 3), ('01', 'P9T108', '20261201', '{today}', 2, '03', 'H002', '십전대보탕', 2, 2)")
        Dim f As New ComPublic.frmHMedication With {.Public_Main = Patient("P9T108", today)}
        f.Environment_Setting()
        f.mSearch()
        ' Searching twice must not add rows. The codes read back must be exactly the two seeded
        ' ones, with no blank rows below them.
        f.mSearch()
        Dim s = CType(f.Controls.Find("spr_HMedication", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        Assert.Equal("H001|H002", String.Join("|", Enumerable.Range(0, s.RowCount).Select(Function(r) s.Cells(r, s.Columns("코드").Index).Value & "")))
    End Sub

    <Fact>
    Public Sub HerbalMedication_ASaveKeepsTheDoseCount_AndAPastDoseShowsItsTime()
        Dim today = Format(Now, "yyyyMMdd")
        ' Two rows for the same herb code: today's dose not yet given, and a past dose given at
        ' 0930. Both have md_haesu 3.
        Exec($"DELETE FROM hmd WHERE md_chart = 'I28H01'; INSERT INTO hmd (md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_hcode, md_mcode, md_yscode, md_etc1, md_chamgo, md_ilto, md_haesu, md_chk1, md_user1, md_time1) " &
             $"VALUES ('01', 'I28H01', '20261201', '{today}', 1, '03', '01', 'H28', '십전대보탕', '', 3, 3, '0', '', ''), ('01', 'I28H01', '20261201', '20261201', 1, '03', '01', 'H28', '십전대보탕', '', 3, 3, '1', '박간호', '0930')")
        Dim f As New ComPublic.frmHMedication With {.Public_Main = Patient("I28H01", today)}
        f.Environment_Setting()
        f.mSearch()
        P2BatchChamgoTests.Answering(Sub() f.mSave())
        ' The save must leave today's md_haesu at 3.
        Assert.Equal("3", My_SELECT(DbConnection, $"SELECT md_haesu FROM hmd WHERE md_chart = 'I28H01' AND md_ymd = '{today}'", WSREC.DBDir).Rows(0)(0) & "")
        f.History()
        ' History fills sheet 1, and the past dose's "0930" is expected there as "09:30".
        Assert.Equal("09:30", CType(f.Controls.Find("spr_HMedication", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(1).Cells(1, 8).Value & "")
    End Sub

End Class
