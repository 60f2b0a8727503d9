Imports cspModCommon

''' <summary>What the nursing screens read of the main window besides the ward patient (MainForm.Treatment): the shift.</summary>
Partial Public Class MainForm
    Public cmbNShift As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}

    ''' <summary>Fills, once, the shift and the admitted patient of the chart and day.</summary>
    Public Function WardLoaded() As MainForm
        If cmbNShift.Items.Count > 0 Then Return Me
        cmbNShift.Items.AddRange({"D 데이", "E 이브닝", "N 나이트"}) : cmbNShift.SelectedIndex = 0
        LoadWardPatient()
        Return Me
    End Function

    ''' <summary>Opens a nursing-note screen the way the ward host does, for the patient of the chart and day.</summary>
    Public Function OpenNursingScreen(name As String) As Form
        WardLoaded()
        PGNAME = "병동기록지"
        ' The workstation's nursing-note layout (0 grid, 1 line entry), as the host reads it from its settings.
        WSREC.GanhoGubun = If(Environment.GetEnvironmentVariable("GANHOGUBUN"), Configuration.ConfigurationManager.AppSettings("ganhogubun") & "")
        Dim wbg = If(Weibgu = "2", "2", "1")
        Select Case name
            Case "frmNurseRecords"
                Dim n As New ComPublic.frmNurseRecords With {.Public_Main = Me}
                frmNurseRecord = n
                n.Environment_Setting(False, mUsrR, CInt(Val(EMRSIGN)), EMRSignFile, EMRSignAuto, cmbNShift, Gan.Saup, wbg, Gan.Chart, Gan.Suname,
                                      Gan.Yuhyung, Gan.Ymd, Gan.Jinchal, Gan.Sex, JR.Age & "", Gan.Ibymd, Gan.Teymd, Gan.bsCode, Gan.Jumin)
                Dim f = Tools(Program.Docked(n), n)
                AddHandler f.Shown, Sub() n.mSearch()
                Return f
            Case "frmNurseRecords2"
                Dim n2 As New ComPublic.frmNurseRecords2
                n2.SetData(mUsrR, Gan.Chart, Gan.Ymd, wbg)
                Dim f = Program.Docked(n2)
                AddHandler f.Shown, Sub() n2.MSearch()
                Return f
            Case "frmNurseRecordLoad"
                ' The host opens the history window through clsComPublic, which shows it itself.
                Call New ComPublic.clsComPublic().NurseRecordLoad(mUsrR, Gan.Saup, wbg, Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Ymd, Gan.Jinchal, Gan.Ibymd)
                Return Nothing
            Case "frmNsBatchAdd"
                Dim b As New ComPublic.frmNsBatchAdd
                frmNsBatch = b
                b.BaseSetting(mUsrR, CInt(Val(EMRSIGN)), EMRSignAuto, EMRSignFile)
                BatchAdd()
                ' The ward's patient list beside it: a patient chosen there (JrSet) joins the batch list.
                Weibgu = "1"
                Dim list = PatientList()
                PGNAME = "병동기록지"
                list.Dock = DockStyle.Left : list.Width = 520
                Dim f = Program.Docked(b)
                f.Controls.Add(list)
                Return f
        End Select
        Return Nothing
    End Function

    ''' <summary>The open batch-note screen, which takes each ward patient chosen.</summary>
    Public frmNsBatch As ComPublic.frmNsBatchAdd

    ''' <summary>Hands the admitted patient of the chart and day to the open batch-note screen.</summary>
    Public Sub BatchAdd()
        If frmNsBatch Is Nothing OrElse Gan.Chart = "" Then Return
        frmNsBatch.pListAdd(Gan.Saup, Gan.Ymd, Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Jinchal, Gan.Sex, JR.Age & "", Gan.Ibymd, Gan.Teymd, Gan.bsCode)
    End Sub

    ''' <summary>The host's toolbar above a ward screen: a button for each of 조회, 저장, 삭제, 인쇄 that the screen has, calling its own.</summary>
    Public Shared Function Tools(f As Form, screen As Object) As Form
        Dim bar As New ToolStrip With {.Dock = DockStyle.Top}
        For Each t In {"조회:mSearch", "저장:mSave", "삭제:mDelete", "인쇄:mPrint"}
            Dim p = t.Split(":"c)
            If screen.GetType().GetMember(p(1)).Length = 0 Then Continue For
            bar.Items.Add(p(0), Nothing, Sub()
                                             ' a cell being typed in is ended, as a host button taking the focus ends it
                                             For Each sp In All(f).OfType(Of FarPoint.Win.Spread.FpSpread)().Where(Function(x) x.EditMode)
                                                 sp.EditMode = False
                                             Next
                                             CallByName(screen, p(1), CallType.Method)
                                         End Sub)
        Next
        f.Controls.Add(bar)
        Return f
    End Function

    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y In All(x) : Yield y : Next
        Next
    End Function
End Class
