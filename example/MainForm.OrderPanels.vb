Imports cspModCommon

''' <summary>What the order side panels and dialogs read from the main window, and how the host opens them.</summary>
Partial Public Class MainForm
    ''' <summary>The payment summary panel of the prescription screen (the host keeps one).</summary>
    Public frmsprSunap As ComPublic.frmsprSunap

    ''' <summary>Makes the payment panel, handed the visit (SunapVisit).</summary>
    Public Function SunapPanel() As ComPublic.frmsprSunap
        frmsprSunap = New ComPublic.frmsprSunap With {.Public_Main = Me, .Dock = DockStyle.Bottom, .AutoSize = False, .Height = 75}
        SunapVisit()
        Return frmsprSunap
    End Function

    ''' <summary>Hands the payment panel the visit and its patient, its row filled from the visit's totals as the host's fee
    ''' calculation fills it: 총진료비, 청구액, 비급여액, 본인부담 and 수납금액 (본인부담 + 비급여액).</summary>
    Public Sub SunapVisit()
        frmsprSunap.ClaimData = JR : frmsprSunap.WjtData = WJ
        With frmsprSunap.spr_Sunap.Sheets(0)
            .Cells(0, 1).Value = Val(JR.Chong) : .Cells(0, 2).Value = Val(JR.Chung) : .Cells(0, 3).Value = Val(JR.Bigub)
            .Cells(0, 4).Value = Val(JR.Bon) : .Cells(0, 6).Value = Val(JR.Bon) + Val(JR.Bigub)
        End With
    End Sub

    ''' <summary>Opens a panel or dialog of the order part as the prescription screen does.</summary>
    Public Function OpenOrderPanelsScreen(name As String) As Form
        Select Case name
            Case "frmsprSunap"
                Return Program.Docked(SunapPanel())
            Case "frmYongbupChamgo"
                ' As the prescription screen does for an order line: its code, name, usage group and daily count; the
                ' usage and remark chosen come back to the caller.
                Dim line = FirstOrderLine(), yongbup = "", extend = ""
                Dim f As New ComPublic.frmYongbupChamgo
                f.YongbupChamgoShow(line.code, line.myung, 0, line.hcode, line.mcode, line.yongbup, "", yongbup, extend, CBool(Val(Hanbang)), CInt(Val(line.haesu)))
                Console.WriteLine($"용법: {yongbup}  참고: {extend}")
                Return Nothing
            Case "frmJyUpdateChk"
                ' The visit's order lines as the host hands them to the check: code, name, then "flag/value" of each column
                ' shown, the flag 1 where the line differs from its original (jy_o...); a line with no change is left empty.
                Dim jyDic As New Dictionary(Of Integer, List(Of String))
                Using r = Query(WSREC.JinryoDir & JR.Saup, "SELECT jy_yscode, jy_myung, CONCAT(jy_gu <> jy_ogu, '/', jy_gu), CONCAT(jy_wecode <> jy_owecode, '/', jy_wecode), " &
                    "CONCAT(jy_ilto <> jy_oilto, '/', jy_ilto + 0E0), CONCAT(jy_haesu <> jy_ohaesu, '/', jy_haesu), CONCAT(jy_chongto <> jy_ochongto, '/', jy_chongto), " &
                    "CONCAT(jy_yongbup <> jy_oyongbup, '/', jy_yongbup), CONCAT(jy_dpgubun <> jy_odpgubun, '/', jy_dpgubun), CONCAT(jy_dpcode <> jy_odpcode, '/', jy_dpcode), " &
                    "CONCAT('0/', jy_sutakkiho), CONCAT(jy_simya <> jy_osimya, '/', IF(jy_simya = '', 'N', jy_simya)), " &
                    "CONCAT((MID(jy_etc4, 2, 1) = '1') <> (jy_ogonghyu = '1'), '/', IF(MID(jy_etc4, 2, 1) = '1', 'Y', 'N')), CONCAT((LEFT(jy_etc4, 1) = '1') <> (jy_ostat = '1'), '/', IF(LEFT(jy_etc4, 1) = '1', 'Y', 'N')), " &
                    "CONCAT(jy_gschk <> jy_ogschk, '/', IF(jy_gschk = 'Y', 'Y', 'N')), CONCAT(jy_notpulv <> IFNULL(jy_onotpulv, ''), '/', IF(jy_notpulv = '1', 'Y', 'N')), " &
                    $"CONCAT('0/', IF(jy_etc26 = '1', 'Y', 'N')) FROM jy{Strings.Left(JR.Ymd, 6)} WHERE jy_chart = @p0 AND jy_ymd = @p1 AND jy_dc <> '1' ORDER BY jy_auto", JR.Chart, JR.Ymd)
                    While r.Read()
                        Dim line = Enumerable.Range(0, r.FieldCount).Select(Function(i) CStr(r(i) & "")).ToList()
                        jyDic(jyDic.Count) = If(line.Exists(Function(v) v.StartsWith("1/")), line, New List(Of String))
                    End While
                End Using
                Dim f As New ComPublic.frmJyUpdateChk With {.jyDic = jyDic}
                AddHandler f.Disposed, Sub() ShowArrived("변경확인", If(f.ContinueGo, "계속", "취소"))
                Return f
            Case "frmDuplicationChk" : Return New ComPublic.frmDuplicationChk(FirstOrderLine().code)
            Case "frmCuppingCodeSave" : Return New ComPublic.frmCuppingCodeSave
            Case "frmHistorys"
                ' The history panel sits beside the prescription screen (the host's frmPrescription), whose order sheet a
                ' repeated visit goes to: the visits of the chart up to the day.
                Return OpenPrescriptionScreen("frmPrescriptions")
            Case "frmHsubOrder"
                ' The sub-order panel of the Korean-medicine doctor room beside its prescription screen (the host's
                ' frmPrescription), to which the picked codes go.
                Hanbang = "1"
                Dim p = OpenPrescriptionScreen("frmPrescriptions")
                p.Width = Math.Max(p.Width, 1600)
                p.Controls.Add(New ComPublic.frmHsubOrder With {.Public_Main = Me, .Dock = DockStyle.Right, .Width = 420})
                Return p
            Case "DoctorOrderPrint"
                ' The ward's order sheet of the day for the admitted patient, in the print preview.
                LoadWardPatient()
                Dim adm = IT
                adm.Yuhyung = JR.Yuhyung : adm.Jinchal = JR.Jinchal : adm.Startymd = adm.Ibymd
                Dim p As New ComPublic.DoctorOrderPrint(JR, adm, WJ, CBool(Val(Hanbang))) With {.Preview = True}
                p.OrderPrintReady(JR.Ymd)
                Return Nothing
        End Select
        Return Nothing
    End Function

    ''' <summary>The first order line of the visit (jy + yyyyMM of the site database), blank when none.</summary>
    Private Function FirstOrderLine() As (code As String, myung As String, hcode As String, mcode As String, yongbup As String, haesu As String)
        Dim site = WSREC.JinryoDir & "01", table = "jy" & Strings.Left(JR.Ymd & "", 6)
        If JR.Chart & "" <> "" AndAlso TableManagement.Instance.Exists(site, table) Then
            Using r = Query(site, $"SELECT * FROM {table} WHERE jy_chart = @p0 AND jy_ymd = @p1 AND jy_dc <> '1' ORDER BY jy_auto LIMIT 1", JR.Chart, JR.Ymd)
                If r.Read() Then Return (r("jy_yscode") & "", r("jy_myung") & "", r("jy_hcode") & "", r("jy_mcode") & "", r("jy_yongbup") & "", r("jy_haesu") & "")
            End Using
        End If
        Return ("", "", "13", "", "", "0")
    End Function
End Class
