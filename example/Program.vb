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

        ' P1 prescription entry

        ' P2 diagnoses and claim notes

        ' P3 patient list and visit calendar
        Screens("frmSpecialCodeList") = Function() New ComPublic.frmSpecialCodeList

        ' P4 herbal decoction and auto-insurance herbal

        ' P5 code search and pickers
        Screens("frmYscode") = Function() New ComPublic.frmYscode With {.Public_Main = MainWindow}
        Screens("frmYscodes") = Function() New ComPublic.frmYscodes With {.Public_Main = MainWindow}
        Screens("UserSkCodeSearch") = Function() Docked(MainWindow.SkCodeSearch())
        Screens("frmCodeSearch") = Function() MainWindow.CodeSearch("2")

        ' P6 doctor notes and charts

        ' P7 nursing notes
        Screens("InspectionForm") = Function() Docked(New ComPublic.InspectionForm(MainWindow.WardLoaded().cmbNShift) With {.Public_Main = MainWindow})

        ' P8 vitals and nursing flowsheets
        Screens("frmIOSheet") = Function() MainWindow.OpenP8("frmIOSheet")
        Screens("TprVitalsForm") = Function() MainWindow.OpenP8("TprVitalsForm")
        Screens("frmInsulin") = Function() New ComPublic.frmInsulin With {.Public_Main = MainWindow}

        ' P9 treatment, medication and meals
        Screens("frmTreatment") = Function() MainWindow.OpenP9("frmTreatment")
        Screens("frmHTreatment") = Function() MainWindow.OpenP9("frmHTreatment")
        Screens("frmMedication") = Function() MainWindow.OpenP9("frmMedication")
        Screens("frmHMedication") = Function() MainWindow.OpenP9("frmHMedication")
        Screens("frmFoodHistory") = Function() MainWindow.OpenP9("frmFoodHistory")
        Screens("frmFoodChange") = Function() MainWindow.OpenP9("frmFoodChange")

        ' P10 support-department results and radiology reading

        ' P11 duty log and other tools

        ' P12 order side panels and dialogs

        ' clsComPublic calls

    End Sub

    ''' <summary>Shows a user control docked in a plain Form, as the host's tab would hold it.</summary>
    Public Function Docked(control As Control, Optional title As String = Nothing) As Form
        Dim f As New Form With {.Text = If(title, control.GetType().Name), .Size = New Size(1300, 850)}
        control.Dock = DockStyle.Fill
        f.Controls.Add(control)
        Return f
    End Function

    Public MainWindow As MainForm
    Public Chart As String = ""
    Public Ymd As String = Now.ToString("yyyyMMdd")

    Public Sub Connect()
        Dim s = ConfigurationManager.AppSettings
        Dim env = Function(k As String) Environment.GetEnvironmentVariable("DB_" & k.ToUpper)
        Dim cs As New MySqlConnectionStringBuilder With {
            .Server = s("host"), .Port = CUInt(Val(If(env("port"), s("port")))),
            .UserID = If(env("user"), s("user")), .Password = s("password"), .Database = If(env("name"), s("database")),
            .CharacterSet = "utf8mb4", .AllowUserVariables = True, .ConvertZeroDateTime = True}
        DbConnection = New MySqlConnection(cs.ConnectionString)
        WSREC.DBDir = cs.Database
        WSREC.JinryoDir = cs.Database
        WSREC.MisDir = cs.Database
    End Sub

    <STAThread>
    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        RegisterScreens()
        If args.Length = 0 OrElse Not Screens.ContainsKey(args(0)) Then
            Console.WriteLine("usage: start.sh SCREEN [CHART] [DATE]" & vbLf & "screens:")
            For Each k In Screens.Keys
                Console.WriteLine("  " & k)
            Next
            Return
        End If
        If args.Length > 1 Then Chart = args(1)
        If args.Length > 2 Then Ymd = args(2)
        Connect()
        MainWindow = New MainForm
        MainWindow.LoadPatient(ConfigurationManager.AppSettings("userid"), Chart, Ymd)
        MainWindow.Show()
        Dim screen = Screens(args(0))()
        If screen IsNot Nothing AndAlso Not screen.IsDisposed AndAlso Not screen.Visible Then screen.Show(MainWindow)
        Application.Run(MainWindow)
    End Sub
End Module
