Imports MySql.Data.MySqlClient
Imports ConvenientLib.Common.Sqls
Imports cspModCommon
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure

''' <summary>
''' The host's main window: the screens read what they need of it through Public_Main (late-bound). This part holds
''' what every screen reads, filled from the database for the chart and date of the command line; the parts add
''' theirs in MainForm.Pn.vb.
''' </summary>
Partial Public Class MainForm
    Inherits Form

    Public JR As jrRecord
    Public WJ As wjtRecord
    Public mUsrR As userRecord
    Public PGNAME As String = "ComPublicStart"
    Public Hanbang As String = "0"
    Public Weibgu As String = ""
    Public JRTABLE As String = "jr"

    Public Sub New()
        Text = "ComPublic"
        Size = New Size(1400, 900)
        StartPosition = FormStartPosition.CenterScreen
        ' A Korean-medicine room (hanbang 1 in the settings, or HANBANG) orders from its own code tables.
        Hanbang = If(Environment.GetEnvironmentVariable("HANBANG"), If(Configuration.ConfigurationManager.AppSettings("hanbang"), Hanbang))
    End Sub

    ''' <summary>Fills the signed-in user (with the part that some screens offer more to) and the patient's visit of that day, as the host does on choosing a patient.</summary>
    Public Sub LoadPatient(userId As String, chart As String, ymd As String)
        mUsrR = New userRecord With {.ID = userId, .aSelect = "1", .aInsert = "1", .aUpdate = "1", .aDelete = "1", .aPrint = "1"}
        Using r = Query(WSREC.DBDir, "SELECT * FROM member WHERE user_id = @p0", userId)
            If r.Read() Then
                mUsrR.Name = r("user_name") & "" : mUsrR.Bu = r("user_bu") & "" : mUsrR.Jinchal = r("user_jinchal") & ""
                mUsrR.Part = r("user_part") & ""
            End If
        End Using
        WJ = New wjtRecord : WJ.Initialize()
        JR = New jrRecord With {.Chart = chart, .Ymd = ymd, .Saup = "01"}
        If chart = "" Then Return
        Using r = Query(WSREC.DBDir, "SELECT * FROM wj WHERE wj_chart = @p0", chart)
            If r.Read() Then DataReaderEx.SetFieldsFromStruct(WJ, r) : WJ.Chartno = chart
        End Using
        Dim site = WSREC.JinryoDir & "01", table = JRTABLE & Strings.Left(ymd, 6)
        If TableManagement.Instance.Exists(site, table) Then
            Using r = Query(site, $"SELECT * FROM {table} WHERE jr_chart = @p0 AND jr_ymd = @p1 AND jr_dc <> '1' ORDER BY jr_auto", chart, ymd)
                ' The visit's non-covered total (jr_bigupyeo) is the record's Bigub.
                If r.Read() Then DataReaderEx.SetFieldsFromStruct(JR, r) : JR.Bigub = r("jr_bigupyeo") & ""
            End Using
        End If
        ' The patient chosen is known by name even where the visit row (or no visit that day) gives none.
        If Trim(JR.Suname & "") = "" Then JR.Suname = WJ.Suname
        Weibgu = JR.Weibgu & ""
    End Sub

    ''' <summary>A reader over parameterised SQL (@p0, @p1...) on the database given.</summary>
    Public Shared Function Query(database As String, sql As String, ParamArray values As Object()) As MySqlDataReader
        Dim c As New MySqlConnection(DbConnection.ConnectionString)
        c.Open()
        c.ChangeDatabase(database)
        Dim cmd As New MySqlCommand(sql, c)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
    End Function
End Class
