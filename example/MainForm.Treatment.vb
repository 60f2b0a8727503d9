Imports cspModCommon

''' <summary>What the treatment, medication and meal screens read from the host: the admitted patient (Gan) of the
''' chart and day, the chart box, the EMR signature settings and the ward program name.</summary>
Partial Public Class MainForm
    ''' <summary>
    ''' The admitted patient the ward screens read; LoadWardPatient replaces it whole on each call,
    ''' so anything set on it before that call is lost.
    ''' </summary>
    Public Gan As ComPublic.modEMRWardRecord.GanhoRec
    Public txt_chart As New TextBox
    Public EMRSIGN As String = "0"
    Public EMRSignAuto As String = "0"
    Public EMRSignFile As String = ""
    Public PJINCHAL As String = ""
    Public frmJd_ib As Object
    ''' <summary>
    ''' Filled by LoadWardPatient only when an admission row is found; otherwise it keeps whatever
    ''' it held before.
    ''' </summary>
    Public IT As cspCalculateStructure.clsCalculateStructure.ittRecord

    ''' <summary>The admission of the chart covering the day (it, wj, bsh), as the ward host fills Gan on choosing a patient.</summary>
    Public Sub LoadWardPatient()
        ' Starts from the visit and patient only, with every admission field empty, so a chart
        ' with no admission still gives the screens a complete record.
        Gan = New ComPublic.modEMRWardRecord.GanhoRec With {.Saup = If(JR.Saup, "01"), .Chart = JR.Chart, .Ymd = JR.Ymd,
            .Suname = WJ.Suname, .Jumin = WJ.Jumin, .Sex = "", .Ibymd = "", .Teymd = "", .Yuhyung = "", .Jinchal = "", .bsCode = ""}
        txt_chart.Text = JR.Chart & ""
        PJINCHAL = mUsrR.Jinchal & ""
        ' With no chart, Gan keeps only those visit fields and IT is left as it was.
        If JR.Chart = "" Then Return
        ' The latest admission not marked 1 in it_dc that began on or before the visit day;
        ' admissions begun after that day are not considered.
        Using r = Query(WSREC.DBDir, "SELECT * FROM it WHERE it_chart = @p0 AND it_ibymd <= @p1 AND it_dc <> '1' ORDER BY it_ibymd DESC LIMIT 1", JR.Chart, JR.Ymd)
            If r.Read() Then
                ' The first day (Fymd) is taken as the admission day.
                Gan.Ibymd = r("it_ibymd") & "" : Gan.Fymd = Gan.Ibymd : Gan.Teymd = r("it_teymd") & ""
                Gan.Jinchal = r("it_jinchal") & "" : Gan.bsCode = r("it_bscode") & ""
                IT = New cspCalculateStructure.clsCalculateStructure.ittRecord With {.Chart = JR.Chart, .Ibymd = Gan.Ibymd, .Teymd = Gan.Teymd, .Bscode = Gan.bsCode, .Saup = Gan.Saup}
            End If
        End Using
        Using r = Query(WSREC.DBDir, "SELECT wj_sex FROM wj WHERE wj_chart = @p0", JR.Chart)
            If r.Read() Then Gan.Sex = r("wj_sex") & ""
        End Using
        ' The room history of that admission overrides it_bscode with the latest room change on or
        ' before the visit day, so a patient moved during the stay shows the room of that day.
        Using r = Query(WSREC.DBDir, "SELECT bsh_bscode FROM bsh WHERE bsh_chart = @p0 AND bsh_ibymd = @p1 AND bsh_ymd <= @p2 ORDER BY bsh_ymd DESC LIMIT 1", JR.Chart, Gan.Ibymd, JR.Ymd)
            If r.Read() Then Gan.bsCode = r("bsh_bscode") & ""
        End Using
        Gan.Yuhyung = If(JR.Yuhyung, "")
    End Sub

    ''' <summary>Opens a screen of the treatment, medication and meal part the way the ward host does.</summary>
    Public Function OpenTreatmentScreen(name As String) As Form
        ' Each case reads Gan, so it is rebuilt from the current visit before any screen is made.
        LoadWardPatient()
        Select Case name
            Case "frmTreatment"
                PGNAME = "병동기록지"
                Dim t As New ComPublic.frmTreatment With {.Public_Main = Me}
                Dim f = Tools(Program.Docked(t), t)
                ' The search waits for Shown, so it runs once the window exists rather than while
                ' it is being built.
                AddHandler f.Shown, Sub() t.mSearch()
                Return f
            Case "frmHTreatment"
                Return New ComPublic.frmHTreatment With {.Public_Main = Me}
            Case "frmMedication"
                Dim m As New ComPublic.frmMedication
                m.Environment_Setting(Hanbang = "1", mUsrR, Gan.Saup, Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Jinchal, Gan.Ymd, Gan.Ibymd, Gan.bsCode, Gan.Teymd)
                AddHandler m.Shown, Sub() m.mSearch()
                Return Tools(m, m)
            Case "frmHMedication"
                Dim h As New ComPublic.frmHMedication With {.Public_Main = Me}
                h.Environment_Setting()
                AddHandler h.Shown, Sub() h.mSearch()
                Return Tools(h, h)
            Case "frmFoods"
                Dim fd As New ComPublic.frmFoods With {.Public_Main = Me}
                fd.Environment_Setting()
                Return Program.Docked(fd)
            Case "frmFoodHistory"
                Dim fh As New ComPublic.frmFoodHistory
                fh.foodList(JR.Chart, Gan.Ibymd, JR.Ymd, mUsrR, JR.Saup, Gan.Ibymd, JR.Suname, JR.Sex, Trim(JR.Age))
                Return fh
            Case "frmFoodChange"
                ' The meal-change screen opens only when a meal list row exists for the chart and
                ' day; that row's bl_auto is handed to DllRef as a Long, with the form's name.
                Using r = Query(WSREC.DBDir, "SELECT bl_auto FROM besiklist WHERE bl_chart = @p0 AND bl_ymd = @p1", JR.Chart, JR.Ymd)
                    If r.Read() Then Return CType(DllRef("ComPublic.dll", "frmFoodChange", mUsrR, CLng(r("bl_auto"))), Form)
                End Using
        End Select
        ' Reached for a name with no case, or when no meal row exists; Main does not show a
        ' Nothing screen.
        Return Nothing
    End Function
End Class
