Imports Xunit
Imports cspModCommon

''' <summary>The prescription screen (frmPrescriptions) as the host joins it: opened for the chart and day, fed codes through
''' the host interfaces, saved and read again.</summary>
Public Class P1PrescriptionTests
    Friend Shared Sub Site(sql As String)
        Db.Connect()
        My_EXECUTE(DbConnection, sql, WSREC.JinryoDir & "01")
    End Sub

    ''' <summary>A visit of the day (outpatient, type 01) and the fee codes T1A (drug: 1 x 3, TID) and T1B.</summary>
    Friend Shared Function Open(chart As String, ymd As String) As ComPublicStart.MainForm
        Dim m = Left(ymd, 6)
        Dim month = $"CREATE TABLE IF NOT EXISTS jr{m} LIKE jr; CREATE TABLE IF NOT EXISTS jy{m} LIKE jy; CREATE TABLE IF NOT EXISTS ji{m} LIKE ji;" &
                    $"CREATE TABLE IF NOT EXISTS sy{m} LIKE sy; CREATE TABLE IF NOT EXISTS ch{m} LIKE ch; CREATE TABLE IF NOT EXISTS jc{m} LIKE jc;"
        Db.Exec(month & "DELETE FROM ys WHERE ys_code IN ('T1A', 'T1B'); DELETE FROM jk WHERE jk_code IN ('T1A', 'T1B');" &
                "INSERT INTO ys (ys_code, ys_hcode, ys_mcode, ys_ilto, ys_haesu, ys_yongbup) VALUES ('T1A', '02', '01', 1, 3, 'TID'), ('T1B', '03', '01', 2, 1, '');" &
                "INSERT INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga, jk_ycode) VALUES ('T1A', '20200101', '시험정', 120, 'Y1A'), ('T1B', '20200101', '시험주', 900, 'Y1B');" &
                $"DELETE FROM wj WHERE wj_chart = '{chart}'; INSERT INTO wj (wj_chart, wj_suname) VALUES ('{chart}', '시험환자');" &
                "DELETE FROM member WHERE user_id = 'p1'; INSERT INTO member (user_id, user_name, user_bu, user_jinchal) VALUES ('p1', 'P1', '06', '01');" &
                "DELETE FROM doctor WHERE doctor_code = '01'; INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_saup, doctor_kwamok) VALUES ('01', '김의사', '20000101', '', '01', '01')")
        Site(month & $"DELETE FROM jr{m} WHERE jr_chart = '{chart}'; DELETE FROM jy{m} WHERE jy_chart = '{chart}';" &
             $"INSERT INTO jr{m} (jr_saup, jr_chart, jr_ymd, jr_weibgu, jr_yuhyung, jr_jinchal, jr_kwamok, jr_suname, jr_dc) VALUES ('01', '{chart}', '{ymd}', '2', '01', '01', '01', '시험환자', '0')")
        Dim host As New ComPublicStart.MainForm
        host.LoadPatient("p1", chart, ymd)
        host.OpenPrescriptionScreen("frmPrescriptions")
        Return host
    End Function

    Friend Shared Function Sheet(host As ComPublicStart.MainForm) As FarPoint.Win.Spread.SheetView
        Return CType(host.frmPrescription, ComPublic.frmPrescriptions).PrescriptionSpread.Sheets("진료내역")
    End Function

    Friend Shared Function Cell(host As ComPublicStart.MainForm, row As Integer, col As String) As String
        Dim sv = Sheet(host)
        Return Trim(sv.Cells(row, sv.Columns(col).Index).Value & "")
    End Function

    <Fact>
    Public Sub PickedCode_FromTheCodeBrowser_FillsAnOrderLineFromTheFeeTables()
        Dim host = Open("P1R001", "20261203")
        host.YakCodeString = "T1A" & vbTab & "Y1A"
        host.Read_YakCode()
        Assert.Equal("T1A", Cell(host, 0, "코드"))
        Assert.Equal("시험정", Cell(host, 0, "명칭"))
        Assert.Equal("3", Cell(host, 0, "D"))
        Assert.Equal("TID", Cell(host, 0, "용법"))
        Assert.Equal("120", Cell(host, 0, "단가"))
    End Sub

    ''' <summary>Picks codes through the host and saves the visit as the host's save button does.</summary>
    Friend Shared Function Saved(host As ComPublicStart.MainForm, ParamArray codes As String()) As Boolean
        For Each c In codes
            host.YakCodeString = c : host.Read_YakCode()
        Next
        Dim p = CType(host.frmPrescription, ComPublic.frmPrescriptions)
        Return p.JrSave(Nothing, Nothing, Nothing, host.JR, host.JS, host.JR.Ymd, host.JR.Jinchal, "")
    End Function

    Friend Shared Function Rows(sql As String) As String
        Db.Connect()
        Dim t = My_SELECT(DbConnection, sql, WSREC.JinryoDir & "01")
        Return String.Join("|", t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) Trim(v & "")))))
    End Function

    <Fact>
    Public Sub Saving_WritesTheOrderLinesOfTheVisit()
        Dim host = Open("P1R002", "20261204")
        Assert.True(Saved(host, "T1A", "T1B"))
        Assert.Equal("T1A,시험정,1,3,TID|T1B,시험주,2,1,", Rows("SELECT jy_yscode, jy_myung, ROUND(jy_ilto), jy_haesu, jy_yongbup FROM jy202612 WHERE jy_chart = 'P1R002' ORDER BY jy_auto"))
    End Sub

    ''' <summary>A fresh screen for the same chart and day, opened as the host does (reads the saved lines).</summary>
    Friend Shared Function Reopen(chart As String, ymd As String, Optional hanbang As String = "0") As ComPublicStart.MainForm
        Dim host As New ComPublicStart.MainForm With {.Hanbang = hanbang}
        host.LoadPatient("p1", chart, ymd)
        host.OpenPrescriptionScreen("frmPrescriptions")
        Return host
    End Function

    <Fact>
    Public Sub Reopening_ShowsTheSavedLines()
        Dim host = Open("P1R003", "20261205")
        Assert.True(Saved(host, "T1A", "T1B"))
        Dim again = Reopen("P1R003", "20261205")
        Assert.Equal({"T1A", "시험정", "T1B", "시험주"}, {Cell(again, 0, "코드"), Cell(again, 0, "명칭"), Cell(again, 1, "코드"), Cell(again, 1, "명칭")})
    End Sub

    <Fact>
    Public Sub DeletingASavedLine_IsGoneOnReopening()
        Dim host = Open("P1R004", "20261206")
        Assert.True(Saved(host, "T1A", "T1B"))
        Dim again = Reopen("P1R004", "20261206")
        Assert.True(CType(again.frmPrescription, ComPublic.frmPrescriptions).DeletedCode("20261206", again.JR, 0))
        Dim third = Reopen("P1R004", "20261206")
        Assert.Equal({"T1B", ""}, {Cell(third, 0, "코드"), Cell(third, 1, "코드")})
    End Sub

    ''' <summary>A line's note window opened by the screen, a note added on each of its two tabs (추가), and the host's 당일증상
    ''' text (Setup60 Y): the host's save writes each once as the visit's notes, a second save too, and reopening reads them back.</summary>
    <Fact>
    Public Sub Notes_AddedInTheNotePanel_AreSavedOnceByTheHostsSave_AndReadBackOnReopening()
        Environment.SetEnvironmentVariable("SETUP60", "Y")
        Try
            Dim host = Open("P1R039", "20261214")
            Site("DELETE FROM jc202612 WHERE jc_chart = 'P1R039'")
            host.YakCodeString = "T1A" : host.Read_YakCode()
            host.txt_Jungsang.Text = "두통 3일"
            CType(host.frmPrescription, ComPublic.frmPrescriptions).ChamgoAdd(0, "T1A", "시험정", "", 1)
            For Each n In {(1, "식후 복용"), (0, "명세서 참고")}
                host.frmChamgo.Tab_Display(n.Item1)
                host.frmChamgo.mTxt_chamgo.Text = n.Item2
                host.frmChamgo.btn_mAdd.PerformClick()
            Next
            host.saveClicked() : host.saveClicked()
            Assert.Equal("3,,0,두통 3일|1,1,0,명세서 참고|1,2,1,식후 복용", Rows("SELECT jc_chgubun, jc_spgubun, jc_jydup, jc_chamgo FROM jc202612 WHERE jc_chart = 'P1R039' ORDER BY jc_dup"))
            Dim again = Reopen("P1R039", "20261214"), cell = Function(s As FarPoint.Win.Spread.FpSpread) s.Sheets(0).Cells(0, s.Sheets(0).Columns("참고사항").Index).Value & ""
            Assert.Equal({"두통 3일", "명세서 참고", "식후 복용"}, {again.txt_Jungsang.Text, cell(again.frmChamgo.sprCham0), cell(again.frmChamgo.sprCham1)})
        Finally
            Environment.SetEnvironmentVariable("SETUP60", Nothing) : WSREC.Setup60 = ""
        End Try
    End Sub

    ''' <summary>Two free-text lines (명칭 only, Setup60 N): the host's save writes them as the visit's notes and they stay on the
    ''' sheet, so a second save writes each once again, and reopening shows them on the sheet.</summary>
    <Fact>
    Public Sub FreeTextLines_StayOnTheSheetThroughTheHostsSaves_AndShowOnReopening()
        Dim host = Open("P1R043", "20261216"), sv = Sheet(host)
        Site("DELETE FROM jc202612 WHERE jc_chart = 'P1R043'")
        sv.Cells(0, sv.Columns("명칭").Index).Value = "두통 3일" : sv.Cells(1, sv.Columns("명칭").Index).Value = "어지러움"
        host.saveClicked() : host.saveClicked()
        Assert.Equal("3,두통 3일|3,어지러움", Rows("SELECT jc_chgubun, jc_chamgo FROM jc202612 WHERE jc_chart = 'P1R043' ORDER BY jc_dup"))
        Dim again = Reopen("P1R043", "20261216")
        Assert.Equal({"두통 3일", "어지러움", "두통 3일", "어지러움", ""}, {Cell(host, 0, "명칭"), Cell(host, 1, "명칭"), Cell(again, 0, "명칭"), Cell(again, 1, "명칭"), Cell(again, 2, "명칭")})
    End Sub

    ''' <summary>A past visit's drug whose fee row marks its extra unit price as not applied (jk_etc1 1) beside one that does
    ''' not: repeating the visit gives the first no extra price and keeps the other's.</summary>
    <Fact>
    Public Sub RepeatedVisit_ADrugWhoseExtraPriceIsMarkedOff_GetsNone()
        Dim host = Open("P1R044", "20261217")
        Db.Exec("DELETE FROM ys WHERE ys_code IN ('T1P', 'T1Q'); DELETE FROM jk WHERE jk_code IN ('T1P', 'T1Q');" &
             "INSERT INTO ys (ys_code, ys_hmcode) VALUES ('T1P', '0310'), ('T1Q', '0310');" &
             "INSERT INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga, jk_ycode, jk_bokdanga, jk_etc1) VALUES ('T1P', '20200101', '상한정', 100, 'Y1P', 500, '1'), ('T1Q', '20200101', '보통정', 100, 'Y1Q', 700, '');" &
             "DELETE FROM dd WHERE dd_chart = 'P1R044'; INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_gupyeo, dd_seq, dd_mcseq) VALUES " &
             "('01', '2', 'P1R044', '01', '01', '20261201', 1, '1', 'B', 'T1P', '상한정', 1, 3, 3, '1', 1, 0), ('01', '2', 'P1R044', '01', '01', '20261201', 2, '1', 'B', 'T1Q', '보통정', 1, 3, 3, '1', 2, 0)")
        Assert.True(CType(host.frmPrescription, ComPublic.frmPrescriptions).HisYsRead("P1R044", "01", "2", "01", "01", "1", "20261201"))
        Assert.Equal({"T1P", "0", "T1Q", "700"}, {Cell(host, 0, "코드"), Cell(host, 0, "상한단가"), Cell(host, 1, "코드"), Cell(host, 1, "상한단가")})
    End Sub

    ''' <summary>An as-needed (PRN) line with a thirty-day total, taken from the PRN sheet for saving, keeps its total.</summary>
    <Fact>
    Public Sub PrnLine_WithAThirtyDayTotal_KeepsItForSaving()
        Dim host = Open("P1R045", "20261218")
        Dim p = CType(host.frmPrescription, ComPublic.frmPrescriptions), sv = p.PrescriptionSpread.Sheets("PRN")
        If sv.RowCount = 0 Then sv.RowCount = 1
        For Each c In {("코드", "T1A"), ("명칭", "시험정"), ("날짜", "20261218"), ("일투", "1"), ("D", "3"), ("총투", "30")}
            sv.Cells(0, sv.Columns(c.Item1).Index).Value = c.Item2
        Next
        Dim args As Object() = {Nothing, "PRN", "01", "P1R045", "20261210", "20261218", "20261218090000", False}
        GetType(ComPublic.frmPrescriptions).GetMethod("prnSpreadToType", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, args)
        Dim prnR = CType(args(0), ComPublic.modEMRDurModule.prnRecord())
        Assert.Equal({"T1A", "30"}, {prnR(1).ysCode, CStr(prnR(1).Chongto)})
    End Sub
End Class
