Imports System.Configuration
Imports MySql.Data.MySqlClient
Imports cspModCommon

''' <summary>
''' The host's part: connects to MariaDB from the settings, fills what the host fills and opens the screen
''' named on the command line (SCREEN [CHART] [DATE]). With no argument it lists the screens it can open.
''' </summary>
Public Module Program
    ''' <summary>The screens this start opens, one line a screen.</summary>
    Private ReadOnly Screens As New SortedDictionary(Of String, Func(Of Form))(StringComparer.OrdinalIgnoreCase) From {
        {"FrmSplash", Function() New ComPublic.FrmSplash With {.Public_Main = MainWindow}}
    }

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
        MainWindow.Show()
        Dim screen = Screens(args(0))()
        If TypeOf screen Is Form Then screen.Show(MainWindow)
        Application.Run(MainWindow)
    End Sub
End Module
