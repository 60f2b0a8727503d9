Imports ComPublic
Imports cspModCommon

''' <summary>The library's public calls (clsComPublic) made as the host makes them, for the chart and day of the command
''' line. A call that hands something back (a value, a picked time, a row written) shows it in the window's list.</summary>
Partial Public Class MainForm
    Public Function CallComPublic(name As String) As Form
        LoadWardPatient()
        Dim c As New clsComPublic, o = OrderLine()
        Select Case name
            Case "FirstChartLoad"
                PGNAME = "진료실"
                c.FirstChartLoad(Me, mUsrR, JR, PGNAME, EMRSignAuto)
            Case "FirstChartLoadByEntry"
                c.FirstChartLoadByEntry(Me, mUsrR, JR, PGNAME, EMRSignAuto)
            Case "DementiaLoad"
                c.DementiaLoad(mUsrR, JR, IT)
            Case "NurseRecordLoad"
                ' From the ward's nursing-note screen: its first sheet (Spread0) takes the rows copied from the history.
                Dim n = OpenNursingScreen("frmNurseRecords")
                AddHandler n.Shown, Sub()
                                        c.Spread0 = CType(n.Controls.Find("sprNurseRecord", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
                                        c.NurseRecordLoad(mUsrR, Gan.Saup, If(Weibgu = "2", "2", "1"), Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Ymd, Gan.Jinchal, Gan.Ibymd)
                                    End Sub
                Return n
            Case "SaveLog_ProgressNote"
                ' The day's newest progress note of the chart, logged as changed ("U") the way the doctor's screen logs it.
                Dim auto = 0
                Using r = Query(WSREC.DBDir, "SELECT prog_auto FROM progressnote WHERE prog_chart = @p0 AND prog_ymd = @p1 ORDER BY prog_auto DESC LIMIT 1", JR.Chart, JR.Ymd)
                    If r.Read() Then auto = CInt(r(0))
                End Using
                c.SaveLog_ProgressNote("U", auto, mUsrR.ID, EMRSignAuto)
                Using r = Query(WSREC.DBDir, "SELECT COUNT(*) FROM progressnotelog WHERE prog_auto = @p0", auto)
                    r.Read() : ShowArrived("경과기록 로그", $"prog_auto {auto}: {r(0)} rows")
                End Using
            Case "Get_QuickTime"
                c.Get_QuickTime("S", Sub(t) ShowArrived("시간", t), New Point(Left + 40, Top + 80))
            Case "YongbupLoad"
                ' The day's first order line of the visit, as the order sheet hands it over.
                If o Is Nothing Then ShowArrived("용법", "no order line") : Exit Select
                ShowArrived("용법", (c.YongbupLoad(o("jy_yscode"), o("jy_myung"), o("jy_gu"), CInt(Val(o("jy_haesu"))), o("jy_yongbup"), o("jy_chamgo"),
                                                o("jy_hcode"), o("jy_mcode"), o("jy_wecode"), o("jy_bcode"), Hanbang = "1") & "").Replace(Chr(1), " | "))
            Case "ColorSave"
                If o Is Nothing Then ShowArrived("색", "no order line") : Exit Select
                Dim color As Color
                c.ColorSave(JinchalX, o("jy_yscode"), Hanbang = "1", color)
                ShowArrived("색", $"{o("jy_yscode")} {color}")
            Case "PandokShow"
                c.PandokShow(mUsrR, JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Ymd, IT.Bscode, JR.Jinchal)
            Case "ShowBatchChamgo"
                c.ShowBatchChamgo(mUsrR)
            Case "ShowChamgoInput"
                c.ShowChamgoInput(Sub(t) ShowArrived("참고사항", t.Item1 & " " & t.Item2))
            Case "Show고혈압당뇨병참고사항입력"
                ' The notes added go into the host's note window, shown with them.
                Dim notes = OpenDiagnosisScreen("frmConsultation")
                c.Show고혈압당뇨병참고사항입력(frmChamgo, JR.Chart, JR.Ymd, True, True, False, False)
                Return notes
            Case "herbsCarContent"
                c.herbsCarContent(JR.Chart, JR.Ymd, mUsrR)
            Case "herbsCarContentList"
                c.herbsCarContentList(mUsrR)
        End Select
        Return Nothing
    End Function

    ''' <summary>The first order line of the visit (jy + yyyyMM in the site database), Nothing when there is none.</summary>
    Private Function OrderLine() As Dictionary(Of String, String)
        Dim site = WSREC.JinryoDir & JR.Saup, table = "jy" & Strings.Left(JR.Ymd & "", 6)
        If JR.Chart = "" OrElse Not TableManagement.Instance.Exists(site, table) Then Return Nothing
        Using r = Query(site, $"SELECT * FROM {table} WHERE jy_chart = @p0 AND jy_dd = @p1 AND jy_dc <> '1' ORDER BY jy_auto LIMIT 1", JR.Chart, Mid(JR.Ymd, 7, 2))
            If Not r.Read() Then Return Nothing
            Return Enumerable.Range(0, r.FieldCount).ToDictionary(Function(i) r.GetName(i), Function(i) CStr(r(i) & ""))
        End Using
    End Function
End Class
