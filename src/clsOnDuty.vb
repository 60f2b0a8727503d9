' Sets up and serves the on-duty records: the constructor makes sure six tables exist, three data
' tables each paired with a log table. The load methods open the on-duty forms, two of them only
' for users whose Bu is "06". LogSave is shared and copies current rows of a data table into its
' log table, stamping each copy with a log type, user ID and machine name.
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon

Public Class clsOnDuty
    Friend Structure odRecord
        Public auto As Double
        Public ymd As String
        Public id As String
        Public name As String
        Public time As String

        Public eYmd As String
        Public eTime As String
        Public tki As String
        Public ingye As String
        Public Jinchal As String

        ''' <summary>
        ''' Nests one ondutylist row inside the on-duty record; LogSave can select ondutylist rows
        ''' by their odl_odauto column.
        ''' </summary>
        Public odlR As odlRecord

    End Structure

    Friend Structure odlRecord
        Public Auto As Double
        Public odAuto As Double
        Public Gubun As String
        Public Chart As String
        Public Ymd As String
        Public time As String
        Public Weibgu As String
        Public ibymd As String
        Public text As String
        Public DC As String
    End Structure
    Friend Structure odtoRecord
        Public Auto As Double
        Public Id As String
        Public Name As String
        Public Ymd As String
        Public ingye As String
    End Structure
    Public Sub New()
        Dim t1 As List(Of CreateTableRecord) = New List(Of CreateTableRecord)
        t1.Add(New CreateTableRecord With {.Database = WSREC.DBDir, .TableName = "onduty"})
        t1.Add(New CreateTableRecord With {.Database = WSREC.DBDir, .TableName = "ondutylog"})
        t1.Add(New CreateTableRecord With {.Database = WSREC.DBDir, .TableName = "ondutylist"})
        t1.Add(New CreateTableRecord With {.Database = WSREC.DBDir, .TableName = "ondutylistlog"})
        t1.Add(New CreateTableRecord With {.Database = WSREC.DBDir, .TableName = "ondutyto"})
        t1.Add(New CreateTableRecord With {.Database = WSREC.DBDir, .TableName = "ondutytolog"})
        ' All six tables go to TableCreate in one call on the shared DbConnection.
        TableCreate(DbConnection, t1)
    End Sub

    Public Sub ondutytoLoad(mUsrR As userRecord)
        If mUsrR.Bu = "06" Then
            Dim s As New frm당직인계(mUsrR)
            s.Show()
        Else
            Msg("진료실 유저만 사용 가능합니다.", MessageBoxButtons.OK, 1, "")
        End If

    End Sub

    Public Sub ondutyLoad(mUsrR As userRecord)
        If mUsrR.Bu = "06" Then
            Dim s As New frm당직일지(mUsrR)
            s.Show()
        Else
            Msg("진료실 유저만 사용 가능합니다.", MessageBoxButtons.OK, 1, "")
        End If

    End Sub
    Public Sub LoadOndutyList(mUsrR As userRecord)
        Dim s As New Frm당직일지리스트
        Dim c As OndutyListSearchController = New OndutyListSearchController(s)
        s.Show()
    End Sub
    Friend Shared Sub LogSave(logGubun As String,
                              tableName As String,
                              ID As String,
                              Auto As Double,
                              Optional odListDeleted_in_odAuto As Boolean = False)

        Dim TR As String = Nothing
        ' Picks the column prefix for the table; any other name, including the log tables
        ' themselves, returns without writing anything.
        Select Case tableName
            Case "onduty"
                TR = "od"
            Case "ondutylist"
                TR = "odl"
            Case "ondutyto"
                TR = "odto"
            Case Else
                Exit Sub
        End Select
        Dim FieldStr As String = GetFieldStr_FromTable(WSREC.DBDir, tableName)
        ' The log table needs the source's columns plus three prefixed log columns, since FieldStr
        ' fills both the insert and select lists. The trailing space after FROM lets the WHERE
        ' clause be appended directly.
        Dim sql1 As String = String.Format(" INSERT INTO {0}log
                 (
                 {1}_loggubun, {2}_loguser, {3}_logcomputer, {4}
                 )
                 SELECT '{5}', '{6}', '{7}', {8}
                 FROM {9} ", _
                     tableName, TR, TR, TR, FieldStr,
                     SqlString(If(logGubun, "")), SqlString(If(ID, "")), SqlString(My.Computer.Name), FieldStr, tableName)
        ' Example: LogSave("D", "ondutylist", "u1", 5, True) copies every ondutylist row whose
        ' odl_odauto is 5, so all list rows of one on-duty entry are logged at once; otherwise
        ' only the row with odl_auto 5 is copied.
        If odListDeleted_in_odAuto Then
            sql1 &= $"WHERE {TR}_odauto = {Auto}"
        Else
            sql1 &= $"WHERE {TR}_auto = {Auto}"
        End If
        My_EXECUTE(DbConnection, sql1, WSREC.DBDir)
    End Sub

End Class
