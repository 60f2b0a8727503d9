Imports cspModCommon

''' <summary>What the patient list reads from the main window: the ward tab strip, the booking plug-ins (none here),
''' the visit calendar (its ER box), the shift combo, the room display setting, and JrSet, which takes the chosen patient.</summary>
Partial Public Class MainForm
    Public ReadOnly sTab_Main As New TabControl
    Public clsDdocdoc As Object
    Public clsGoodoc As Object
    Public ReadOnly frmCalendar As New ComPublic.frmCalendar
    Public ReadOnly com_nShift As New ComboBox
    Public EntrySetting As Boolean = False

    ''' <summary>Takes the patient chosen in the list: loads the chart's visit of that day, as the host does, into the open doctor room too.</summary>
    Public Sub JrSet(chart As String, yuhyung As String, jinchal As String, ymd As String)
        LoadPatient(mUsrR.ID, chart, ymd)
        If Trim(JR.Jinchal & "") = "" Then JR.Jinchal = jinchal
        If Trim(JR.Yuhyung & "") = "" Then JR.Yuhyung = yuhyung
        If frmPrescription IsNot Nothing Then ReadVisit()
        Text = $"ComPublic - {chart} {WJ.Suname} {ymd}"
        txt_chart.Text = chart
        If frmNsBatch IsNot Nothing Then LoadWardPatient() : BatchAdd()
        If frmCalendar.Public_Main Is Nothing Then Return
        If IsDate(Format(Val(ymd), "0000-00-00")) Then frmCalendar.DateSelector.Value = CDate(Format(Val(ymd), "0000-00-00"))
        frmCalendar.CalendarSetting(JR.Jinchal, "")
    End Sub

    ''' <summary>The patient list as the host opens it on its doctor-room page (or its ward page, 병동등록, whose Pickup, Acting
    ''' and End tabs the workstation's setting 153 shows): Public_Main, then Environment_Setting and a search.</summary>
    Public Function PatientList(Optional page As String = "진료실") As Control
        If Weibgu = "" Then Weibgu = "2"
        PGNAME = page
        If page = "병동등록" Then Weibgu = "1" : WSREC.Setup153 = If(Environment.GetEnvironmentVariable("SETUP153"), Configuration.ConfigurationManager.AppSettings("setup153") & "")
        If com_Jinchal.BindingContext Is Nothing Then com_Jinchal.BindingContext = New BindingContext
        If com_Jinchal.DataSource Is Nothing Then RoomCombo_Load(Me, EventArgs.Empty)
        sTab_Main.TabPages.Add("진료내역")
        Dim c = Activator.CreateInstance(Type.GetType("ComPublic.JdIbForm, ComPublic", True))
        c.Public_Main = Me
        c.JRTABLE = JRTABLE
        frmJd_ib = c
        c.Environment_Setting()
        AddHandler CType(c, Control).HandleCreated, Sub() c.mSearch()
        Return CType(c, Control)
    End Function

    ''' <summary>The visit type box: the loaded visit's type; choosing another loads that visit of the calendar's day.</summary>
    Public ReadOnly com_Yuhyung As New YuhyungBox(Me)
    Public ReadOnly txt_tdbTime As New TextBox

    Public Class YuhyungBox
        Private ReadOnly Main As MainForm
        Public Sub New(main As MainForm)
            Me.Main = main
        End Sub
        Public Property SelectedValue As String
            Get
                Return Main.JR.Yuhyung & ""
            End Get
            Set(value As String)
                Main.JrSet(Main.JR.Chart, value, Main.JR.Jinchal, Format(Main.frmCalendar.DateSelector.Value, "yyyyMMdd"))
            End Set
        End Property
        Public Sub Focus()
        End Sub
    End Class

    ''' <summary>The switch between herbal and western rooms: the host sets its menus for the user again (none here).</summary>
    Public Sub User_Setting()
    End Sub

    ''' <summary>The visit calendar as the host keeps it beside the prescription screen and the patient list (a day is
    ''' deleted through the prescription screen): its tables, then the patient's month.</summary>
    Public Function Calendar() As Form
        If frmPrescription Is Nothing Then OpenPrescriptionScreen("frmPrescriptions")
        txt_chart.Text = JR.Chart & ""
        txt_tdbTime.Text = Format(Now, "HH:mm")
        With frmCalendar
            .Public_Main = Me
            .DBNAME = WSREC.JinryoDir
            .JRTABLE = JRTABLE
            .JITEM = "jinryo"
            .opt_Ib.Checked = (Weibgu = "1")
            Dim d = Format(Val(JR.Ymd), "0000-00-00")
            .DateSelector.Value = If(IsDate(d), CDate(d), Today)
            .Size = New Size(520, 420)
            .CalendarSetting(JR.Jinchal, "")
        End With
        Return frmCalendar
    End Function

    ''' <summary>The three-month strip as the calendar's 달력보기 opens it.</summary>
    Public Function CalendarList() As Form
        Calendar()
        Dim f As New ComPublic.frmCalendarList With {.Private_Main = frmCalendar, .DBNAME = WSREC.JinryoDir, .JITEM = "jinryo", .JRTABLE = JRTABLE}
        f.CalLoad(Format(frmCalendar.DateSelector.Value, "yyyyMM"))
        Return f
    End Function
End Class
