Imports Xunit
Imports cspModCommon
Imports cspVarSetup

Public Class P9TreatmentMedicationTests
    Private Shared Function Medication(chart As String) As ComPublic.frmMedication
        Db.Connect()
        Exec($"DELETE FROM it WHERE it_chart = '{chart}'; INSERT INTO it (it_chart, it_ibymd, it_teymd, it_bscode, it_jinchal, it_dc, it_fymd) VALUES ('{chart}', '20261201', '', '301', 'D01', '0', '20261201');" &
             $"DELETE FROM ich WHERE ch_chart = '{chart}'; INSERT INTO ich (ch_chart, ch_ibymd, ch_startymd, ch_endymd, ch_kwamok) VALUES ('{chart}', '20261201', '20261201', '', '01');" &
             "DELETE FROM doctor; INSERT INTO doctor (doctor_saup, doctor_kwamok, doctor_ymd, doctor_jungji) VALUES ('01', '01', '20200101', '');" &
             $"DELETE FROM md WHERE md_chart = '{chart}';" &
             $"CREATE TABLE IF NOT EXISTS {WSREC.JinryoDir}01.jr202612 LIKE jr; CREATE TABLE IF NOT EXISTS {WSREC.JinryoDir}01.jy202612 LIKE jy;" &
             $"DELETE FROM {WSREC.JinryoDir}01.jy202612 WHERE jy_chart = '{chart}';" &
             $"INSERT INTO {WSREC.JinryoDir}01.jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_gu, jy_wecode, jy_hcode, jy_mcode, jy_ilto, jy_haesu, jy_yongbup, jy_bs, jy_dc) " &
             $"VALUES (0, '01', '1', '{chart}', '11', 'D01', '20261210', 1, 'AMOX', '아목시실린', '1', 'W1', '03', '01', 1.5, 3, 'TID', '1', '0')")
        Exec($"DELETE FROM {WSREC.JinryoDir}01.jr202612 WHERE jr_chart = '{chart}'; INSERT INTO {WSREC.JinryoDir}01.jr202612 (jr_saup, jr_weibgu, jr_chart, jr_ymd, jr_yuhyung, jr_jinchal, jr_suname, jr_dc) VALUES ('01', '1', '{chart}', '20261210', '11', 'D01', '이환자', '0');" &
             $"UPDATE {WSREC.JinryoDir}01.jy202612 SET jy_jrauto = (SELECT jr_auto FROM {WSREC.JinryoDir}01.jr202612 WHERE jr_chart = '{chart}') WHERE jy_chart = '{chart}'")
        Return Reopen(chart)
    End Function

    Private Shared Function Sheet(f As ComPublic.frmMedication) As FarPoint.Win.Spread.SheetView
        Return CType(f.Controls.Find("sprActing", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    <Fact>
    Public Sub Medication_TodaysOrderShowsWithItsDoseTimes_AndACheckedSlotIsSavedAndShownAgain()
        Dim f = Medication("P9T001"), s = Sheet(f)
        Dim row = Enumerable.Range(0, s.RowCount).First(Function(r) s.Cells(r, s.Columns("코드").Index).Value & "" = "AMOX")
        Assert.Equal("09:00", s.Cells(row, s.Columns("Time1").Index).Value & "")
        Assert.Equal("18:00", s.Cells(row, s.Columns("Time3").Index).Value & "")
        s.Cells(row, s.Columns("T1").Index).Value = 1
        f.mSave(False)
        Assert.Equal("1", My_SELECT(DbConnection, "SELECT md_chk1 FROM md WHERE md_chart = 'P9T001'", WSREC.DBDir).Rows(0)(0) & "")
        Dim again = Sheet(Reopen("P9T001"))
        Dim r2 = Enumerable.Range(0, again.RowCount).First(Function(r) again.Cells(r, again.Columns("코드").Index).Value & "" = "AMOX")
        Assert.Equal(1, CInt(again.Cells(r2, again.Columns("T1").Index).Value))
        Assert.Equal("김간호", again.Cells(r2, again.Columns("Nurse1").Index).Value & "")
    End Sub

    Private Shared Function Reopen(chart As String) As ComPublic.frmMedication
        Dim user As New clsVarSetup.userRecord With {.ID = "n1", .Name = "김간호", .aSelect = "1", .aInsert = "1"}
        Dim f As New ComPublic.frmMedication
        f.Environment_Setting(False, user, "01", chart, "이환자", "11", "D01", "20261210", "20261201", "301", "")
        f.mSearch()
        Return f
    End Function

End Class
