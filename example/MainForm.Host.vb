Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports ComPublic
Imports ComPublic.Prescription.Models

''' <summary>
''' The host interfaces of the main window: each hands the picked code or text to the screen the host hands it to
''' (the fields below, filled by the part that opens that screen), and does nothing for a screen that isn't open.
''' What has nowhere to go is listed in the window (Arrived), and symptoms go to its 당일증상 box (txt_Jungsang).
''' </summary>
Partial Public Class MainForm
    Implements IPublicMain, IPublicMainJin, IPublicMainBy, IPublicMainSchedule, IPublicMainVar, IMain

    ''' <summary>처방 (frmPrescriptions), 상병 (frmSkCodes), 진료기록, 간호기록: set by whoever opens them.</summary>
    Public frmPrescription As Object
    Public frmSkcodes As Object
    Public frmDoctorRecord As Object
    Public frmNurseRecord As Object
    ''' <summary>The host's 당일증상 and 조제 boxes and the list of what arrived with nowhere to go.</summary>
    Public ReadOnly txt_Jungsang As New RichTextBox With {.Dock = DockStyle.Top, .Height = 120}
    Public ReadOnly txt_Joje As New RichTextBox With {.Dock = DockStyle.Top, .Height = 60}
    Public ReadOnly Arrived As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
    ''' <summary>The text form of a picked drug code (code, 전산코드, 예외, name by tabs) the browsers set before Read_YakCode().</summary>
    Public YakCodeString As String = ""

    Private Sub Host_Load(sender As Object, e As EventArgs) Handles Me.Load
        Controls.Add(Arrived)
        Controls.Add(New Label With {.Text = "받은 코드/문구", .Dock = DockStyle.Top, .Height = 20})
        Controls.Add(txt_Joje)
        Controls.Add(New Label With {.Text = "조제", .Dock = DockStyle.Top, .Height = 20})
        Controls.Add(txt_Jungsang)
        Controls.Add(New Label With {.Text = "당일증상", .Dock = DockStyle.Top, .Height = 20})
    End Sub

    ''' <summary>Keeps what arrived visible: a line in the list and the window's title.</summary>
    Public Sub ShowArrived(kind As String, text As String)
        Dim line = $"{kind}: {text}"
        Arrived.Items.Add(line)
        Arrived.SelectedIndex = Arrived.Items.Count - 1
        Me.Text = "ComPublic - " & line
    End Sub

    Private Shared Function Line(var As CallVariableModel) As String
        Return String.Join(" ", {var.code, var.myung, var.yewe, var.ilto, var.haesu, var.chongto, var.yongbup}.Where(Function(s) s <> ""))
    End Function

    Public Property JrX As jrRecord Implements IPublicMain.JrX
        Get
            Return JR
        End Get
        Set(value As jrRecord)
            JR = value
        End Set
    End Property

    Public Property WjX As wjtRecord Implements IPublicMain.WjX
        Get
            Return WJ
        End Get
        Set(value As wjtRecord)
            WJ = value
        End Set
    End Property

    ''' <summary>The prescription sheet (진료내역...) of the open 처방 screen.</summary>
    Public ReadOnly Property CbSpread As FarPoint.Win.Spread.FpSpread Implements IPublicMain.CbSpread
        Get
            Return If(frmPrescription Is Nothing, Nothing, frmPrescription.PrescriptionSpread)
        End Get
    End Property

    ''' <summary>The doctor room of the visit (the user's when the visit has none).</summary>
    Public ReadOnly Property JinchalX As String Implements IPublicMain.JinchalX, IPublicMainVar.JinchalX
        Get
            Return If(Trim(JR.Jinchal & "") <> "", JR.Jinchal, mUsrR.Jinchal)
        End Get
    End Property

    Public ReadOnly Property ScheduleX As Date Implements IPublicMainSchedule.ScheduleX
        Get
            Return Schedule
        End Get
    End Property

    Public Function SprInputX(dto As SprInputDto) As wysRecord Implements IPublicMain.SprInputX
        If frmPrescription Is Nothing Then ShowArrived("처방", dto.ysCode) : Return Nothing
        Return frmPrescription.SprInput(dto)
    End Function

    Public Sub CbSkX(dto As CBSKDto) Implements IPublicMain.CbSkX
        If frmSkcodes Is Nothing Then ShowArrived("상병", "입력 요청") Else frmSkcodes.CBSK(dto)
    End Sub

    Public Sub LeaveRowX(jr As jrRecord, NotGaesan As Boolean, ByRef tewonYakTrue As Boolean) Implements IPublicMain.LeaveRowX
        If frmPrescription IsNot Nothing Then frmPrescription.LeaveRow(jr, NotGaesan, tewonYakTrue)
    End Sub

    Public Sub Read_Mc(var As CallVariableModel) Implements IPublicMain.Read_Mc
        If frmPrescription Is Nothing Then ShowArrived("묶음", Line(var)) Else frmPrescription.McRecord(var)
    End Sub

    ''' <summary>A diagnosis code goes to the 상병 screen, any other code to the 처방 screen.</summary>
    Public Sub Read_Code(var As CallVariableModel) Implements IPublicMain.Read_Code
        Dim target = If(IsSkCode(var), frmSkcodes, frmPrescription)
        If target Is Nothing Then ShowArrived(If(IsSkCode(var), "상병", "코드"), Line(var)) Else target.CodeRecord(var)
    End Sub

    Private Shared Function IsSkCode(var As CallVariableModel) As Boolean
        If var.sk_kwamok <> "" OrElse var.sk_imperfect <> "" OrElse var.sk_ilyun <> "" Then Return True
        Using r = Query(WSREC.DBDir, "SELECT 1 FROM sk WHERE sk_code = @p0 LIMIT 1", Replace(var.code, ".", ""))
            Return r.Read()
        End Using
    End Function

    Public Sub Read_McSk(var As CallVariableModel) Implements IPublicMain.Read_McSk
        If frmSkcodes Is Nothing Then ShowArrived("상병묶음", Line(var)) Else frmSkcodes.McRecord(var)
    End Sub

    Public Sub Read_YakCode(var As CallVariableModel) Implements IPublicMain.Read_YakCode
        If frmPrescription Is Nothing Then ShowArrived("약", Line(var)) Else frmPrescription.YakCodeRecord(var)
    End Sub

    ''' <summary>The late-bound form: the code browsers set YakCodeString (code, 전산코드, then 예외 and name) first.</summary>
    Public Sub Read_YakCode()
        Dim p = (YakCodeString & "").Split(vbTab(0))
        If p(0) = "" Then Return
        Read_YakCode(New CallVariableModel With {.code = p(0), .yCode = If(p.Length > 1, p(1), ""), .yewe = If(p.Length > 2, p(2), ""), .myung = If(p.Length > 3, p(3), "")})
    End Sub

    Public Sub Read_History(ddR As ddRecord, Optional ByRef Allcancel As Boolean = False, Optional dd As Boolean = False, Optional ByRef AllYes As Boolean = False) Implements IPublicMain.Read_History
        If frmPrescription Is Nothing Then ShowArrived("과거처방", ddR.Code) Else frmPrescription.HistoryRecord(ddR, Allcancel, dd, AllYes)
    End Sub

    Public ReadOnly Property TxtJungsang As RichTextBox Implements IPublicMain.TxtJungsang
        Get
            Return txt_Jungsang
        End Get
    End Property

    Public Sub SetSelectedTab_당일증상() Implements IPublicMain.SetSelectedTab_당일증상
        txt_Jungsang.Focus()
    End Sub

    ''' <summary>The consult reply time of the open 진료기록 screen (Nothing when none is open).</summary>
    Public ReadOnly Property SetSelected_Consult답변일시 As Object Implements IPublicMain.SetSelected_Consult답변일시
        Get
            Return If(frmDoctorRecord Is Nothing, Nothing, frmDoctorRecord.SetSelected_Consult답변일시)
        End Get
    End Property

    ''' <summary>A picked symptom becomes the 당일증상 text.</summary>
    Public Sub Read_Symptom(myung As String) Implements IPublicMainJin.Read_Symptom
        txt_Jungsang.Text = myung
        ShowArrived("증상", myung)
    End Sub

    ''' <summary>Opens another patient's visit, as choosing a patient does.</summary>
    Public Sub ChartLoad(chart As String, ymd As String, weibgu As String, Optional yuhyung As String = Nothing) Implements IPublicMainJin.ChartLoad
        LoadPatient(mUsrR.ID, chart, ymd)
        ShowArrived("환자", $"{chart} {ymd} {weibgu} {yuhyung}")
    End Sub

    Public Sub Read_Nurse(chk As String, nurseString As String) Implements IPublicMainBy.Read_Nurse
        If frmNurseRecord Is Nothing Then ShowArrived("간호" & chk, nurseString) Else frmNurseRecord.CodeRecord(chk, nurseString)
    End Sub

    Public Sub Read_Nurse(chk As String, nurseString1 As String, nurseString2 As String) Implements IPublicMainBy.Read_Nurse
        If frmNurseRecord Is Nothing Then ShowArrived("간호" & chk, nurseString1 & " / " & nurseString2) Else frmNurseRecord.CodeRecord2(chk, nurseString1, nurseString2)
    End Sub

    ''' <summary>False: a past order is read as an order (the ward's nursing screen takes none here).</summary>
    Public Function Read_HistoryToNurse(ddR As ddRecord) As Boolean Implements IPublicMainBy.Read_HistoryToNurse
        Return False
    End Function

    Public Sub Clear_IB() Implements IMain.Clear_IB
        WJ = New wjtRecord : WJ.Initialize()
    End Sub

    Public Sub Clear_Sub() Implements IMain.Clear_Sub
        txt_Jungsang.Clear()
        txt_Joje.Clear()
        Arrived.Items.Clear()
    End Sub

    Public Sub Clear_Data() Implements IMain.Clear_Data
        JR = New jrRecord With {.Saup = "01"}
    End Sub
End Class
