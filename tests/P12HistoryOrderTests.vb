Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports ComPublic.Prescription.Models

Public Class P12HistoryOrderTests
    ''' <summary>What the history panel reads from its host (late-bound).</summary>
    Public Class HistoryHost
        Public JR As jrRecord
        Public mUsrR As New cspVarSetup.clsVarSetup.userRecord With {.ID = "p12user"}
        Public Hanbang As Boolean = False
        Public PGNAME As String = "진료실"
        Public Schedule As Date = New Date(2026, 12, 1)
    End Class

    ''' <summary>The host's main screen as the sub-order panel sees it: the codes it hands to the prescription.</summary>
    Public Class OrderHost
        Implements IPublicMain
        Public Got As New List(Of String)
        Public Property JrX As jrRecord Implements IPublicMain.JrX
        Public Property WjX As wjtRecord Implements IPublicMain.WjX
        Public ReadOnly Property CbSpread As FarPoint.Win.Spread.FpSpread Implements IPublicMain.CbSpread
        Public ReadOnly Property JinchalX As String = "01" Implements IPublicMain.JinchalX
        Public ReadOnly Property ScheduleX As Date Implements IPublicMainSchedule.ScheduleX
        Public ReadOnly Property TxtJungsang As RichTextBox Implements IPublicMain.TxtJungsang
        Public ReadOnly Property SetSelected_Consult답변일시 As Object Implements IPublicMain.SetSelected_Consult답변일시
        Public Function SprInputX(dto As SprInputDto) As wysRecord Implements IPublicMain.SprInputX
            Got.Add(dto.ysCode & " " & dto.jxChamgo & " " & dto.yewe)
            Return New wysRecord
        End Function
        Public Sub CbSkX(dto As CBSKDto) Implements IPublicMain.CbSkX
        End Sub
        Public Sub LeaveRowX(jr As jrRecord, NotGaesan As Boolean, ByRef tewonYakTrue As Boolean) Implements IPublicMain.LeaveRowX
            Got.Add("leave " & jr.Chart)
        End Sub
        Public Sub Read_Mc(var As CallVariableModel) Implements IPublicMain.Read_Mc
        End Sub
        Public Sub Read_Code(var As CallVariableModel) Implements IPublicMain.Read_Code
        End Sub
        Public Sub Read_McSk(var As CallVariableModel) Implements IPublicMain.Read_McSk
        End Sub
        Public Sub Read_YakCode(var As CallVariableModel) Implements IPublicMain.Read_YakCode
        End Sub
        Public Sub Read_History(ddR As ddRecord, Optional ByRef Allcancel As Boolean = False, Optional dd As Boolean = False, Optional ByRef AllYes As Boolean = False) Implements IPublicMain.Read_History
        End Sub
        Public Sub SetSelectedTab_당일증상() Implements IPublicMain.SetSelectedTab_당일증상
        End Sub
    End Class

    Private Shared Function Run(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(o, args)
    End Function
    Private Shared Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    Private Shared Function Texts(sheet As FarPoint.Win.Spread.SheetView, column As String) As List(Of String)
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, sheet.Columns(column).Index).Text).ToList()
    End Function

    <Fact>
    Public Sub History_ListsEachPastVisitsOrdersAndDiagnoses_UnderItsDate_NewestFirst()
        Exec("DELETE FROM dd WHERE dd_chart = 'P12T1';" &
             "INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_yongbup, dd_gupyeo, dd_seq, dd_mcseq) VALUES " &
             "('01', '2', 'P12T1', '04', '01', '20261115', 1, '1', 'B', 'T0101', '타이레놀정', 3, 3, 9, 'TID', '1', 1, 0)," &
             "('01', '2', 'P12T1', '04', '01', '20261115', 2, '1', 'C', 'J069', '급성 상기도감염', 0, 1, 0, '', '', 2, 0)," &
             "('01', '2', 'P12T1', '04', '01', '20261120', 1, '2', 'C', 'J029', '급성 인두염', 0, 1, 0, '', '', 1, 0)," &
             "('01', '1', 'P12T1', '04', '01', '20261118', 1, '1', 'B', 'W0001', '입원 중 처방', 1, 1, 1, '', '1', 1, 0)")
        Dim f As New ComPublic.frmHistorys With {.Public_Main = New HistoryHost With {
            .JR = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = "P12T1", .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261201"}}}
        f.Environment_Setting()
        f.mSearch()
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprHistory").Sheets(0)
        Dim codes = Texts(sv, "코드"), days = Texts(sv, "일자")
        ' The later visit first; each visit's header, then its diagnoses (C) above its orders (B); the inpatient row stays out.
        Dim rows = Enumerable.Range(0, sv.RowCount).Where(Function(r) codes(r) <> "").Select(Function(r) codes(r) & "@" & days(r)).ToList()
        Assert.Equal({"01 , 외래@20261120", "J02.9@20261120", "01 , 외래@20261115", "J06.9@20261115", "T0101@20261115"}, rows)
        Dim t = codes.IndexOf("T0101")
        Assert.Equal("TID", sv.Cells(t, sv.Columns("용법").Index).Text)
        Assert.Equal("9", sv.Cells(t, sv.Columns("총투").Index).Text)
        Assert.StartsWith("2026-11-20/", sv.Cells(0, sv.Columns("명칭").Index).Text)
        Assert.Equal({"2026-11-20", "2026-11-15"}, Ctl(Of ComboBox)(f, "cmbHisYmd").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub SubOrder_APickedListCode_ReachesTheHostsSprInputX_WithItsNote()
        Exec("DELETE FROM hys WHERE ys_code = 'P12X1'; DELETE FROM hyj WHERE ys_code = 'P12X1';" &
             "INSERT INTO hys (ys_code, ys_etc3) VALUES ('P12X1', '00001'); INSERT INTO hyj (ys_code, jk_kormyung) VALUES ('P12X1', '가나다 시술')")
        Dim host As New OrderHost With {.JrX = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = "P12X", .Ymd = "20261201"}}
        Dim f As New ComPublic.frmHsubOrder With {.Public_Main = host}
        f.Environment_Setting() : f.selectCodeList()         ' as its Load does
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprSelectOrder").Sheets(0)
        Dim r = Texts(sv, "코드").IndexOf("P12X1")
        Assert.Equal("가나다 시술", sv.Cells(r, sv.Columns("명칭").Index).Text)
        sv.Cells(r, sv.Columns("C").Index).Value = True
        sv.Cells(r, sv.Columns("참고사항").Index).Value = "좌측"
        Run(f, "btn처방으로_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"P12X1 좌측 *", "leave P12X"}, host.Got)
    End Sub

    <Fact>
    Public Sub OrderSheet_IsBuiltForTheInpatientsDay_GroupedByKind_AndLeavesOtherDaysOut()
        Connect()
        Dim site = WSREC.JinryoDir & "01"
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jy202612 LIKE {site}.jy; DELETE FROM {site}.jy202612 WHERE jy_chart = 'P12O1';" &
             $"INSERT INTO {site}.jy202612 (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_yongbup, jy_ilto, jy_haesu, jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_gu, jy_tewonyak, jy_dc, jy_dd) VALUES " &
             "('01', '1', 'P12O1', '04', '01', '20261201', 1, 'T0101', '타이레놀정', 'TID', 3, 1, 3, '', '03', '', '', '', '0', '01')," &
             "('01', '1', 'P12O1', '04', '01', '20261201', 2, 'N0501', '생리식염수', '', 1, 1, 1, '천천히', '04', '30', '', '', '0', '01')," &
             "('01', '1', 'P12O1', '04', '01', '20261201', 3, 'T0102', '취소된 약', '', 1, 1, 1, '', '03', '', '', '', '1', '01')," &
             "('01', '1', 'P12O1', '04', '01', '20261202', 1, 'T0103', '다음날 약', '', 1, 1, 1, '', '03', '', '', '', '0', '01')")
        Dim jr As New jrRecord With {.Saup = "01", .Weibgu = "1", .Chart = "P12O1", .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261201"}
        Dim p As New ComPublic.DoctorOrderPrint(jr, New ittRecord With {.Saup = "01", .Chart = "P12O1", .Ibymd = "20261125", .Startymd = "20261125", .Yuhyung = "04"}, New wjtRecord)
        ' The sheet's rows as OrderPrintReady builds them before it prints (a printer is a device).
        Dim reJy As New ComPublic.ReJyRepository
        Run(p, "OrderDataSave", New ComPublic.JyRepository(site, "jy202612"), reJy, "20261201")
        Dim models = reJy.GetModels(jr, "20261201")
        Assert.Equal({"14 생리식염수 천천히", "13 타이레놀정 "}, models.Select(Function(m) $"{m.Hcode} {m.Myung} {m.ExtendCode}").ToArray())
    End Sub
End Class
