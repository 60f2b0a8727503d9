Imports cspModCommon

''' <summary>The order dialogs of the prescription screen, opened for the chart and day as its order lines open them:
''' the psychotropic day list for the ingredient of the day's outpatient drug, the substitute-name list and the
''' vaccine dose number for the day's vaccination line (항 13).</summary>
Partial Public Class MainForm
    ''' <summary>What the prescription screen reads of the host: the site database and the month tables' stems, the visit's
    ''' order lines (JY) and the last order numbers of the visit (MAXJYSEQ, MAXJISEQ), kept as the screen sets them.</summary>
    Public DBNAME As String = WSREC.JinryoDir
    Public JYTABLE As String = "jy", JITABLE As String = "ji", SYTABLE As String = "sy", CHTABLE As String = "ch"
    Public JCTABLE As String = "jc", JNTABLE As String = "jn", KBTABLE As String = "kb", JSTABLE As String = "js", JITEM As String = "jy"
    Public JY() As cspCalculateStructure.clsCalculateStructure.jyRecord
    Public MAXJYSEQ As Integer, MAXJISEQ As Integer, SCHONGTO As Integer, SHAESU As Integer
    Public EMRJINSU As Integer = 0
    Public FromEntry As Boolean = False
    Public SUJUNGJI As String = ""
    Public ReadOnly txt_Yewe As New TextBox
    ''' <summary>The doctor room's STAT (응급) mark of the order, read by the narcotics report check.</summary>
    Public ReadOnly chk_Stat As New CheckBox

    ''' <summary>The host's recalculation after an order line changes: the visit's total of the lines on the sheet, in the title.</summary>
    Public Sub Read_JinryoGaesan()
        Dim total = If(JY, {}).Sum(Function(j) j.Kumak)
        Text = $"ComPublic - {JR.Chart} {JR.Suname} {JR.Ymd} 진료비 {total:#,##0}"
    End Sub

    ''' <summary>The host's save of the visit, which the order sheet asks for with the code ".": the diagnosis panel's
    ''' diagnoses, its order lines and, once they are saved, the visit's notes (당일증상, 조제 and the note panel's), then the
    ''' visit sent to the payment desk (수납대기) with the payment panel's 수납금액;
    ''' the order sheet then reads the visit again, as on opening, so its lines carry their saved numbers, and gets back the
    ''' visit's free-text lines (the 당일증상 notes, kind 3) unless the 당일증상 box (Setup60 Y) keeps them.</summary>
    Public Sub saveClicked()
        frmSkcodes.JsSave(JR, IT, WJ, JS)
        If frmPrescription.JrSave(Nothing, Nothing, Nothing, JR, JS, JR.Ymd, JR.Jinchal, "") Then frmPrescription.JcSave(JR, JR.Ymd)
        frmsprSunap.SunapDaegi()
        frmPrescription.mSearch(JR, New cspCalculateStructure.clsCalculateStructure.kibonRecord, JR.Ymd)
        If UCase(WSREC.Setup60) <> "Y" Then VisitNotes("3")
    End Sub

    ''' <summary>The visit's saved notes, read back as the host does on opening it, so that the next save (JcSave) writes them
    ''' again: the note panel's (kind 1) through its chamgoToGrid, the 조제 lines (kind 2) and the 당일증상 lines (kind 3) through the
    ''' order sheet's OrderInsert_Symptom (Setup60 Y the 당일증상 box, else free-text lines on the sheet); kinds names those read.</summary>
    Private Sub VisitNotes(Optional kinds As String = "123")
        Dim site = WSREC.JinryoDir & JR.Saup, table = JCTABLE & Strings.Left(JR.Ymd, 6)
        If Not TableManagement.Instance.Exists(site, table) Then Return
        Using r = Query(site, $"SELECT jc_chgubun, jc_spgubun, jc_spcode, jc_yscode, jc_jydup, jc_chamgo, jc_etc1 FROM {table} WHERE jc_saup = @p0 AND jc_weibgu = @p1 AND jc_chart = @p2 AND jc_yuhyung = @p3 AND jc_ymd = @p4 ORDER BY jc_dup", JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Ymd)
            While r.Read()
                Dim chamgo = r("jc_chamgo") & "", kind = r("jc_chgubun") & ""
                If Not kinds.Contains(kind) Then Continue While
                Select Case kind
                    Case "1" : frmChamgo.chamgoToGrid(r("jc_spgubun") & "", r("jc_spcode") & "", chamgo, r("jc_yscode") & "", CInt(Val(r("jc_jydup") & "")), r("jc_etc1") & "")
                    Case "2" : txt_Joje.AppendText(If(txt_Joje.TextLength > 0, vbLf, "") & chamgo)
                    Case "3" : frmPrescription.OrderInsert_Symptom(chamgo)
                End Select
            End While
        End Using
    End Sub

    ''' <summary>The doctor room's past-orders panel (frmHistorys), beside its order sheets.</summary>
    Public frmHistory As ComPublic.frmHistorys

    ''' <summary>The doctor room reads the visit (JR), as on opening it and on another patient or day picked: the diagnosis
    ''' panel, the order sheet, the chart's past orders, the visit's notes (the boxes and the note panel emptied first) and
    ''' the payment panel.</summary>
    Public Sub ReadVisit()
        frmSkcodes.mCancel() : frmSkcodes.mSearch(JR.Ymd)
        frmPrescription.mSearch(JR, New cspCalculateStructure.clsCalculateStructure.kibonRecord, JR.Ymd)
        frmHistory.mSearch(New ComPublic.ComPublicMSearchArgs With {.FormClear = True})
        Clear_Sub() : frmChamgo.mCancel() : VisitNotes()
        SunapVisit()
    End Sub

    Public Function OpenPrescriptionScreen(name As String) As Form
        Dim saup = If(JR.Saup, "01")
        Select Case name
            Case "frmPrescriptions"
                PGNAME = "진료실"
                ' The workstation's order-entry flags, as the host reads them from its settings (3rd Y: duplicate code check).
                WSREC.Setup2 = If(Environment.GetEnvironmentVariable("SETUP2"), Configuration.ConfigurationManager.AppSettings("setup2") & "")
                ' Y: the past lines added together are checked against the sheet in one list (the duplicate-check window).
                WSREC.cs20_2_중복체크 = If(Environment.GetEnvironmentVariable("DUPCHECKLIST"), Configuration.ConfigurationManager.AppSettings("dupchecklist") & "") = "Y"
                ' Y: the diagnosis panel offers the infection information of a diagnosis (the infection report).
                WSREC.UseInfectReport = If(Environment.GetEnvironmentVariable("USEINFECTREPORT"), Configuration.ConfigurationManager.AppSettings("useinfectreport") & "") = "Y"
                ' The order print's groups (Y at 1, 3 ... 13: groups 03, 04, 06, 08, 09, 10, 13; 15 the others, 17 the notes, 19 the diagnoses) and its kind at 21.
                WSREC.RollprtSet = If(Environment.GetEnvironmentVariable("ROLLPRTSET"), Configuration.ConfigurationManager.AppSettings("rollprtset") & "")
                ' Y: the host's 당일증상 box (txt_Jungsang) holds the visit's free-text lines and is saved as its notes (jc kind 3).
                WSREC.Setup60 = If(Environment.GetEnvironmentVariable("SETUP60"), Configuration.ConfigurationManager.AppSettings("setup60") & "")
                ' The doctor room holds the diagnosis panel above the order sheets and hands it to the prescription screen.
                Dim sk As New ComPublic.frmSkCodes With {.Public_Main = Me, .DBNAME = WSREC.JinryoDir, .JRTABLE = JRTABLE, .JSTABLE = "js", .Dock = DockStyle.Top, .Height = 220}
                ' and the note panel (frmChamgo) that the order lines add their notes to.
                If frmChamgo Is Nothing Then OpenDiagnosisScreen("frmConsultation")
                Dim p As New ComPublic.frmPrescriptions With {.Public_Main = Me, .frmSkCodes = sk, .frmConsultation = frmChamgo}
                frmPrescription = p : frmSkcodes = sk
                Dim f = Program.Docked(p)
                f.Controls.Add(sk)
                ' and the payment panel below the order sheets, whose amount the print writes at its foot.
                f.Controls.Add(SunapPanel())
                ' and the day's patient list (frmJd_ib) on its left, whose tab the order sheets read.
                Dim list = PatientList()
                list.Dock = DockStyle.Left : list.Width = 320
                f.Controls.Add(list)
                ' and the chart's past orders (frmHistorys) on its right, from which past lines are added.
                frmHistory = New ComPublic.frmHistorys With {.Public_Main = Me, .Dock = DockStyle.Right, .Width = 420}
                f.Controls.Add(frmHistory)
                frmHistory.Environment_Setting()
                ' and the room's buttons: the herbal decoction prescription (Korean medicine), the day's orders printed, the STAT mark.
                Dim herbal As New Button With {.Text = "첩약처방", .AutoSize = True, .Visible = Hanbang = "1"}, print As New Button With {.Text = "처방출력", .AutoSize = True}
                AddHandler herbal.Click, Sub() p.CheopInsert()
                AddHandler print.Click, Sub() p.RollPrintReady()
                chk_Stat.Text = "STAT" : chk_Stat.AutoSize = True
                Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 32}
                bar.Controls.AddRange({herbal, print, chk_Stat})
                f.Controls.Add(bar)
                f.Show(Me)
                ReadVisit()
                Return f
            Case "frmEMRHYDayList"
                Dim sungbun = "", chongto = 0, wYmd = Date.ParseExact(JR.Ymd, "yyyyMMdd", Nothing)
                Using r = Query(WSREC.DBDir, "SELECT ys_sungbun, dd_chongto FROM dd, ys WHERE dd_code = ys_code AND dd_saup = @p0 AND dd_chart = @p1 AND dd_ymd = @p2 AND dd_weibgu = '2' AND dd_gubun = 'B' LIMIT 1", saup, JR.Chart, JR.Ymd)
                    If r.Read() Then sungbun = r("ys_sungbun") & "" : chongto = CInt(Val(r("dd_chongto") & ""))
                End Using
                Dim f As New ComPublic.frmEMRHYDayList
                f.firstSetting(saup, JR.Chart, wYmd.AddMonths(-6).AddDays(1).ToString("yyyyMMdd"), JR.Ymd, JR.Ymd, chongto, sungbun)
                Return f
            Case "frmJunYongName"
                Return New ComPublic.frmJunYongName With {.JunyongMyung = "", .ID = mUsrR.ID, .CalYmd = JR.Ymd}
            Case Else
                Dim mCode = ""
                Using r = Query(WSREC.DBDir, "SELECT dd_mcode FROM dd WHERE dd_saup = @p0 AND dd_chart = @p1 AND dd_ymd = @p2 AND dd_hcode = '13' LIMIT 1", saup, JR.Chart, JR.Ymd)
                    If r.Read() Then mCode = r("dd_mcode") & ""
                End Using
                Return New ComPublic.frmYeChasu With {.TitleText = mCode}
        End Select
    End Function
End Class
