Imports System.Configuration
Imports MySql.Data.MySqlClient
Imports cspModCommon

''' <summary>
''' The host's part: connects to MariaDB from the settings, fills what the host fills and opens the screen
''' named on the command line (SCREEN [CHART] [DATE]). With no argument it lists the screens it can open.
''' </summary>
Public Module Program
    ''' <summary>The screens this start opens: each makes its window the way the host opens it.</summary>
    Private ReadOnly Screens As New SortedDictionary(Of String, Func(Of Form))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>One line a screen, in the block of its part.</summary>
    Private Sub RegisterScreens()
        ' common
        Screens("FrmSplash") = Function() New ComPublic.FrmSplash With {.Public_Main = MainWindow}

        ' prescription entry
        Screens("frmPrescriptions") = Function() MainWindow.OpenPrescriptionScreen("frmPrescriptions")
        ' These three, and frmYeChasu, go through OpenPrescriptionScreen; frmYeChasu has no case
        ' of its own and falls to its Case Else.
        Screens("frmEMRHYDayList") = Function() MainWindow.OpenPrescriptionScreen("frmEMRHYDayList")
        Screens("frmJunYongName") = Function() MainWindow.OpenPrescriptionScreen("frmJunYongName")
        Screens("frmYeChasu") = Function() MainWindow.OpenPrescriptionScreen("frmYeChasu")

        ' diagnoses and claim notes
        Screens("frmConsultation") = Function() MainWindow.OpenDiagnosisScreen("frmConsultation")
        Screens("frmSkCodes") = Function() MainWindow.OpenDiagnosisScreen("frmSkCodes")
        Screens("frmKichoGumsa") = Function() MainWindow.OpenDiagnosisScreen("frmKichoGumsa")
        Screens("frmBatchChamgo") = Function() MainWindow.OpenDiagnosisScreen("frmBatchChamgo")

        ' patient list and visit calendar
        Screens("frmSpecialCodeList") = Function() New ComPublic.frmSpecialCodeList
        ' PatientList returns a bare control built on the doctor-room page; Docked gives it a
        ' window of its own.
        Screens("JdIbForm") = Function() Docked(MainWindow.PatientList())
        ' The ward page: PatientList sets Weibgu to 1 and reads setting 153 before building the
        ' list.
        Screens("JdIbFormWard") = Function() Docked(MainWindow.PatientList("병동등록"))
        Screens("frmCalendar") = Function() MainWindow.Calendar()
        ' CalendarList runs Calendar first, so the month strip reads the calendar's chosen day.
        Screens("frmCalendarList") = Function() MainWindow.CalendarList()

        ' herbal decoction and auto-insurance herbal
        Screens("frmCheopData") = Function() New ComPublic.frmCheopData(MainWindow.mUsrR, MainWindow.JR, MainWindow.WJ, New cspCalculateStructure.clsCalculateStructure.ittRecord, New List(Of cspCalculateStructure.clsCalculateStructure.hCheopDataRecord), New cspCalculateStructure.clsCalculateStructure.jsRecord() {})
        ' The new form is passed to an inner function that builds a CheopGetCodeController on it;
        ' a constructor never yields Nothing, so the form itself is what comes back.
        Screens("FrmCheopGetCode") = Function() (Function(f As ComPublic.FrmCheopGetCode) If(New ComPublic.CheopGetCodeController(f, MainWindow.mUsrR) Is Nothing, Nothing, f))(New ComPublic.FrmCheopGetCode)
        ' firstSetting runs once on the new form, and the form is returned whichever value it
        ' gives.
        Screens("frmHerbsCarCodes") = Function() (Function(f As ComPublic.frmHerbsCarCodes) If(f.firstSetting(), f, f))(New ComPublic.frmHerbsCarCodes)
        Screens("frmHerbsCarConsent") = Function() MainWindow.CallComPublic("herbsCarContent")
        Screens("frmHerbsCarConsentList") = Function() MainWindow.CallComPublic("herbsCarContentList")
        Screens("frmHerbsCarReasons") = Function() (Function(f As ComPublic.frmHerbsCarReasons) If(f.firstSetting(), f, f))(New ComPublic.frmHerbsCarReasons)

        ' code search and pickers
        Screens("frmYscode") = Function() MainWindow.YsBrowser(New ComPublic.frmYscode)
        ' Both code browsers go through YsBrowser, which copies the visit's settings only onto a
        ' frmYscodes and shows the form itself.
        Screens("frmYscodes") = Function() MainWindow.YsBrowser(New ComPublic.frmYscodes)
        Screens("UserSkCodeSearch") = Function() Docked(MainWindow.SkCodeSearch())
        ' Opens the order-code search on its tab 2.
        Screens("frmCodeSearch") = Function() MainWindow.CodeSearch("2")
        Screens("frmSymptom") = Function() MainWindow.Symptom()
        Screens("frmNurseCode") = Function() MainWindow.NurseCode()

        ' doctor notes and charts
        Screens("frmTsProg") = Function() MainWindow.OpenDoctorNotesScreen("frmTsProg")
        Screens("frmPTresult") = Function() MainWindow.OpenDoctorNotesScreen("frmPTresult")
        Screens("frmPsyList") = Function() MainWindow.OpenDoctorNotesScreen("frmPsyList")
        Screens("frmElapsedRecord") = Function() MainWindow.OpenDoctorNotesScreen("frmElapsedRecord")
        Screens("frmDementialLoad") = Function() MainWindow.OpenDoctorNotesScreen("frmDementialLoad")
        ' frmFirstChart is opened through CallComPublic, while frmFirstChart_ goes through
        ' OpenDoctorNotesScreen.
        Screens("frmFirstChart") = Function() MainWindow.CallComPublic("FirstChartLoad")
        Screens("frmFirstChart_") = Function() MainWindow.OpenDoctorNotesScreen("frmFirstChart_")
        Screens("frmDoctorRecords") = Function() MainWindow.OpenDoctorNotesScreen("frmDoctorRecords")

        ' nursing notes
        Screens("InspectionForm") = Function() Docked(New ComPublic.InspectionForm(MainWindow.WardLoaded().cmbNShift) With {.Public_Main = MainWindow})
        Screens("frmNurseRecords") = Function() MainWindow.OpenNursingScreen("frmNurseRecords")
        Screens("frmNurseRecords2") = Function() MainWindow.OpenNursingScreen("frmNurseRecords2")
        Screens("frmNurseRecordLoad") = Function() MainWindow.OpenNursingScreen("frmNurseRecordLoad")
        Screens("frmNsBatchAdd") = Function() MainWindow.OpenNursingScreen("frmNsBatchAdd")

        ' vitals and nursing flowsheets
        Screens("frmIOSheet") = Function() MainWindow.OpenVitalsScreen("frmIOSheet")
        Screens("TprVitalsForm") = Function() MainWindow.OpenVitalsScreen("TprVitalsForm")
        ' frmInsulin is made here directly, while frmInsulinData goes through OpenVitalsScreen.
        Screens("frmInsulin") = Function() New ComPublic.frmInsulin With {.Public_Main = MainWindow}
        Screens("frmInsulinData") = Function() MainWindow.OpenVitalsScreen("frmInsulinData")
        Screens("frmVital") = Function() MainWindow.OpenVitalsScreen("frmVital")

        ' treatment, medication and meals
        Screens("frmTreatment") = Function() MainWindow.OpenTreatmentScreen("frmTreatment")
        Screens("frmHTreatment") = Function() MainWindow.OpenTreatmentScreen("frmHTreatment")
        Screens("frmMedication") = Function() MainWindow.OpenTreatmentScreen("frmMedication")
        Screens("frmHMedication") = Function() MainWindow.OpenTreatmentScreen("frmHMedication")
        Screens("frmFoodHistory") = Function() MainWindow.OpenTreatmentScreen("frmFoodHistory")
        Screens("frmFoodChange") = Function() MainWindow.OpenTreatmentScreen("frmFoodChange")
        Screens("frmFoods") = Function() MainWindow.OpenTreatmentScreen("frmFoods")

        ' support-department results and radiology reading
        Screens("frmReadingList") = Function() New ComPublic.frmReadingList With {.Public_Main = MainWindow, .mUsrR = MainWindow.mUsrR}
        Screens("frmShowHbA1c") = Function() MainWindow.HbA1cWindow()
        Screens("frmJiwonResult") = Function() MainWindow.JiwonResultWindow()
        Screens("frmJiwonResultList") = Function() MainWindow.JiwonResultListWindow()

        ' duty log and other tools
        Screens("frm당직일지") = Function() MainWindow.OpenDutyToolsScreen("frm당직일지")
        Screens("frm당직인계") = Function() MainWindow.OpenDutyToolsScreen("frm당직인계")
        Screens("Frm당직일지리스트") = Function() MainWindow.OpenDutyToolsScreen("Frm당직일지리스트")
        Screens("frm당직환자구분") = Function() MainWindow.OpenDutyToolsScreen("frm당직환자구분")
        Screens("frm마약류의료쇼핑방지등록") = Function() MainWindow.OpenDutyToolsScreen("frm마약류의료쇼핑방지등록")
        Screens("userInput") = Function() MainWindow.OpenDutyToolsScreen("userInput")
        Screens("frmInputSetting") = Function() MainWindow.OpenDutyToolsScreen("frmInputSetting")
        Screens("frmJinryoChart") = Function() MainWindow.OpenDutyToolsScreen("frmJinryoChart")
        Screens("frmJinryoImage") = Function() MainWindow.OpenDutyToolsScreen("frmJinryoImage")
        Screens("frmJinryoToolTip") = Function() MainWindow.OpenDutyToolsScreen("frmJinryoToolTip")
        Screens("frmSchedule") = Function() MainWindow.OpenDutyToolsScreen("frmSchedule")
        Screens("frmSanhu") = Function() MainWindow.OpenDutyToolsScreen("frmSanhu")
        Screens("frmSangGupByungsil") = Function() MainWindow.OpenDutyToolsScreen("frmSangGupByungsil")

        ' order side panels and dialogs
        Screens("frmsprSunap") = Function() MainWindow.OpenOrderPanelsScreen("frmsprSunap")
        Screens("frmYongbupChamgo") = Function() MainWindow.OpenOrderPanelsScreen("frmYongbupChamgo")
        Screens("frmJyUpdateChk") = Function() MainWindow.OpenOrderPanelsScreen("frmJyUpdateChk")
        Screens("frmDuplicationChk") = Function() MainWindow.OpenOrderPanelsScreen("frmDuplicationChk")
        Screens("frmCuppingCodeSave") = Function() MainWindow.OpenOrderPanelsScreen("frmCuppingCodeSave")
        Screens("frmHistorys") = Function() MainWindow.OpenOrderPanelsScreen("frmHistorys")
        Screens("frmHsubOrder") = Function() MainWindow.OpenOrderPanelsScreen("frmHsubOrder")
        Screens("DoctorOrderPrint") = Function() MainWindow.OpenOrderPanelsScreen("DoctorOrderPrint")

        ' clsComPublic calls
        Screens("FirstChartLoad") = Function() MainWindow.CallComPublic("FirstChartLoad")
        Screens("FirstChartLoadByEntry") = Function() MainWindow.CallComPublic("FirstChartLoadByEntry")
        Screens("DementiaLoad") = Function() MainWindow.CallComPublic("DementiaLoad")
        Screens("NurseRecordLoad") = Function() MainWindow.CallComPublic("NurseRecordLoad")
        Screens("SaveLog_ProgressNote") = Function() MainWindow.CallComPublic("SaveLog_ProgressNote")
        Screens("Get_QuickTime") = Function() MainWindow.CallComPublic("Get_QuickTime")
        Screens("YongbupLoad") = Function() MainWindow.CallComPublic("YongbupLoad")
        Screens("ColorSave") = Function() MainWindow.CallComPublic("ColorSave")
        Screens("PandokShow") = Function() MainWindow.CallComPublic("PandokShow")
        Screens("ShowBatchChamgo") = Function() MainWindow.CallComPublic("ShowBatchChamgo")
        Screens("ShowChamgoInput") = Function() MainWindow.CallComPublic("ShowChamgoInput")
        Screens("Show고혈압당뇨병참고사항입력") = Function() MainWindow.CallComPublic("Show고혈압당뇨병참고사항입력")
        Screens("herbsCarContent") = Function() MainWindow.CallComPublic("herbsCarContent")
        Screens("herbsCarContentList") = Function() MainWindow.CallComPublic("herbsCarContentList")
    End Sub

    ''' <summary>Shows a user control docked in a plain Form, as the host's tab would hold it.</summary>
    Public Function Docked(control As Control, Optional title As String = Nothing) As Form
        ' The title falls back to the control's type name, so a docked screen is named after its
        ' class.
        Dim f As New Form With {.Text = If(title, control.GetType().Name), .Size = New Size(1300, 850)}
        ' Fill makes the control follow the window as it is resized.
        control.Dock = DockStyle.Fill
        f.Controls.Add(control)
        Return f
    End Function

    ''' <summary>
    ''' Set in Main before any factory is invoked; the lambdas registered above read it only when
    ''' they run, so they can be registered before it exists.
    ''' </summary>
    Public MainWindow As MainForm
    Public Chart As String = ""
    ''' <summary>
    ''' Defaults to the day the program starts, in yyyyMMdd, the form LoadPatient cuts the month
    ''' table's suffix from.
    ''' </summary>
    Public Ymd As String = Now.ToString("yyyyMMdd")

    Public Sub Connect()
        Dim s = ConfigurationManager.AppSettings
        ' Environment variables are named DB_ plus the upper-cased key, so port becomes DB_PORT;
        ' where one is set it wins over the settings file.
        Dim env = Function(k As String) Environment.GetEnvironmentVariable("DB_" & k.ToUpper)
        Dim cs As New MySqlConnectionStringBuilder With {
            .Server = s("host"), .Port = CUInt(Val(If(env("port"), s("port")))),
            .UserID = If(env("user"), s("user")), .Password = s("password"), .Database = If(env("name"), s("database")),
            .CharacterSet = "utf8mb4", .AllowUserVariables = True, .ConvertZeroDateTime = True}
        ' Query reads this connection's string and opens a fresh connection per reader.
        DbConnection = New MySqlConnection(cs.ConnectionString)
        ' All three database names take the one database from the connection.
        WSREC.DBDir = cs.Database
        WSREC.JinryoDir = cs.Database
        WSREC.MisDir = cs.Database
        ' The chart image folder is taken relative to the program's own folder, not the working
        ' directory.
        WSREC.ChartImgDir = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, s("chartimgdir"))
    End Sub

    <STAThread>
    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        ' Registered before the argument check, because the usage text lists the keys.
        RegisterScreens()
        ' The lookup ignores case, so frmvital finds frmVital; an unknown or missing name prints
        ' the sorted list and exits before any database connection.
        If args.Length = 0 OrElse Not Screens.ContainsKey(args(0)) Then
            Console.WriteLine("usage: start.sh SCREEN [CHART] [DATE]" & vbLf & "screens:")
            For Each k In Screens.Keys
                Console.WriteLine("  " & k)
            Next
            Return
        End If
        ' Chart and date are optional in that order; a date cannot be given without a chart.
        If args.Length > 1 Then Chart = args(1)
        If args.Length > 2 Then Ymd = args(2)
        ' Connect must come before LoadPatient, whose queries use the connection string and
        ' database names it sets.
        Connect()
        MainWindow = New MainForm
        ' The user comes from the settings file; the chart may be empty, in which case LoadPatient
        ' stops after the user and empty records.
        MainWindow.LoadPatient(ConfigurationManager.AppSettings("userid"), Chart, Ymd)
        ' The main window is shown first so it can own the screen.
        MainWindow.Show()
        ' Some factories already show their form (the prescription screen, the code browsers, the
        ' pickers, the results window); others return it unshown.
        Dim screen = Screens(args(0))()
        ' Only a form that exists, is not disposed and is not yet visible is shown, owned by the
        ' main window.
        If screen IsNot Nothing AndAlso Not screen.IsDisposed AndAlso Not screen.Visible Then screen.Show(MainWindow)
        ' The message loop runs on the main window, so closing it ends the program and its
        ' screens.
        Application.Run(MainWindow)
    End Sub
End Module
