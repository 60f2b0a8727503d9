Imports cspModCommon

''' <summary>What the patient list reads from the main window: the ward tab strip, the booking plug-ins (none here),
''' the calendar's ER box, the shift combo, the room display setting, and JrSet, which takes the chosen patient.</summary>
Partial Public Class MainForm
    Public ReadOnly sTab_Main As New TabControl
    Public clsDdocdoc As Object
    Public clsGoodoc As Object
    Public ReadOnly frmCalendar As New CalendarBox
    Public ReadOnly com_nShift As New ComboBox
    Public EntrySetting As Boolean = False

    ''' <summary>The calendar's ER box (unchecked in this start).</summary>
    Public Class CalendarBox
        Public Property ErChecked As Boolean
        Public Function IsErChecked() As Boolean
            Return ErChecked
        End Function
    End Class

    ''' <summary>Takes the patient chosen in the list: loads the chart's visit of that day, as the host does.</summary>
    Public Sub JrSet(chart As String, yuhyung As String, jinchal As String, ymd As String)
        LoadPatient(mUsrR.ID, chart, ymd)
        If Trim(JR.Jinchal & "") = "" Then JR.Jinchal = jinchal
        If Trim(JR.Yuhyung & "") = "" Then JR.Yuhyung = yuhyung
        Text = $"ComPublic - {chart} {WJ.Suname} {ymd}"
    End Sub

    ''' <summary>The patient list as the host opens it on its doctor-room page: Public_Main, then Environment_Setting and a search.</summary>
    Public Function PatientList() As Control
        If Weibgu = "" Then Weibgu = "2"
        PGNAME = "진료실"
        If com_Jinchal.BindingContext Is Nothing Then com_Jinchal.BindingContext = New BindingContext
        If com_Jinchal.DataSource Is Nothing Then P5_Load(Me, EventArgs.Empty)
        sTab_Main.TabPages.Add("진료내역")
        Dim c = Activator.CreateInstance(Type.GetType("ComPublic.JdIbForm, ComPublic", True))
        c.Public_Main = Me
        c.JRTABLE = JRTABLE
        frmJd_ib = c
        c.Environment_Setting()
        AddHandler CType(c, Control).HandleCreated, Sub() c.mSearch()
        Return CType(c, Control)
    End Function
End Class
