Imports ComPublic.JisiOrderPrint
Imports ConvenientLib.Common.Sqls
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports MySql.Data.MySqlClient

''' <summary>
''' Reads order rows from the monthly jy tables, which are named "jy" plus yyyyMM inside a database
''' named from a directory prefix plus saup. Shared methods build that name themselves. Instance
''' methods use the database and table given to the two-argument constructor.
''' </summary>
Public Class JyRepository
    Private ReadOnly _database As String
    Private ReadOnly _table As String

    ''' <summary>
    ''' This constructor leaves _database and _table as Nothing, so the instance methods need the
    ''' other constructor.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(database As String, table As String)
        Me._database = database
        Me._table = table
    End Sub

    ''' <summary>
    ''' Builds one parenthesized condition group per MedinDateModel and joins them with OR. Each
    ''' group fixes hcode 03, mcode 10, weibgu 2 and a blank wecode, and matches the date and total
    ''' quantity of that entry.
    ''' </summary>
    Private Shared Function GetQueryString(saup As String, chart As String, yuhyung As String, jinchal As String, mids As List(Of MedinDateModel)) As String
        Dim strings = mids.Select(Function(x) $"(
jy_saup = '{saup}'
AND jy_chart = '{chart}'
AND jy_ymd = '{x.Ymd}'
AND jy_yuhyung = '{yuhyung}'
AND jy_jinchal = '{jinchal}'
AND jy_chongto = {x.Chongto}
AND jy_hcode = '03'
AND jy_mcode = '10'
AND jy_weibgu = '2'
AND jy_wecode = ''
AND jy_dc <> '1' 
AND ys_sungbun LIKE '{x.Sungilyun}%'
AND ys_sungbun LIKE '______{x.Sungtoyeo}%'
)")
        Return String.Join(" OR ", strings)
    End Function

    ''' <summary>
    ''' Looks up the matching order rows of month ym, joined to ys in WSREC.DBDir for the ys_sungbun
    ''' filters.
    ''' </summary>
    Public Shared Function GetJysFromMedinDates(saup As String, chart As String, yuhyung As String, jinchal As String, ym As String, mids As List(Of MedinDateModel)) As List(Of jyRecord)
        Dim jys As New List(Of jyRecord)()

        ' Returning early also avoids sending a WHERE clause with no conditions when mids is
        ' empty.
        If mids Is Nothing OrElse mids.Count = 0 Then
            Return jys
        End If

        Dim jyTable As String = "jy" & ym
        Dim database = WSREC.JinryoDir & saup
        Dim sql = $"
SELECT jy_yscode, jy_ymd, jy_myung, jy_ilto, jy_haesu, jy_chongto FROM {jyTable}
INNER JOIN {WSREC.DBDir}.ys
ON jy_yscode = ys_code 
WHERE " & GetQueryString(saup, chart, yuhyung, jinchal, mids)

        Using dt = My_SELECT(DbConnection, sql, database)
            For Each row As DataRow In dt.Rows
                jys.Add(New jyRecord(row))
            Next
            Return jys
        End Using
    End Function

    ' 환자의 진료기관 분류를 확인할 수 있는 방법이 없어서 병원장님이 시키신 현재 설정에 따라 진료기관을 선택하도록 함
    ' 환자분류(kSetup11) == "Y" 일때는 한방건강보험 기관으로 설정된 것이다.
    Public Shared Function GetJysByRange(jr As jrRecord, hCode As String, mCode As String, symd As String, eymd As String) As List(Of jyRecord)
        ' Unparsable bounds fall back to Date.MinValue before the month loop.
        Dim jysymd As Date = getDate(symd, Date.MinValue)
        Dim jyeymd As Date = getDate(eymd, Date.MinValue)
        Dim database As String = If(PatientSetupRecords(jr.Saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & jr.Saup
        Dim jys As New List(Of jyRecord)
        ' One table is queried per month in the range, and months whose table does not exist are
        ' skipped. The original symd and eymd strings still filter by day, so the first and last
        ' months are trimmed to the exact range.
        For Each dt In DateUtils.LoopMonthRange(jysymd, jyeymd)
            Dim table As String = $"jy{dt:yyyyMM}"
            If TableManagement.Instance.Exists(database, table) = False Then
                Continue For
            End If
            Dim sql As String = $"
SELECT jy_yscode, jy_myung, jy_ymd FROM {table}
WHERE jy_saup = '{jr.Saup}'
AND jy_chart = '{jr.Chart}'
AND jy_yuhyung = '{jr.Yuhyung}'
AND jy_yscode <> ''
AND jy_hcode = '{hCode}'
AND jy_mcode = '{mCode}'
AND jy_ymd >= '{symd}'
AND jy_ymd <= '{eymd}'
AND jy_dc <> '1' "
            Using dt1 = My_SELECT(DbConnection, sql, database)
                For Each dr As DataRow In dt1.Rows
                    jys.Add(New jyRecord(dr))
                Next
            End Using
        Next
        Return jys
    End Function
    ''' <summary>
    ''' Groups live coded orders of one day for several charts by the pair (Chart, Yuhyung). Callers
    ''' must handle Nothing, which is returned when the month table is missing.
    ''' </summary>
    Public Shared Function GetChartLookup(
        saup As String,
        charts As IEnumerable(Of String),
        ymd As String,
        weibgu As String,
        hanbang As Boolean
    ) As ILookup(Of (String, String), jyRecord)
        Dim tableName As String = $"jy{Left(ymd, 6)}"
        Dim database As String = If(hanbang, WSREC.MisDir, WSREC.JinryoDir) & saup
        Dim jrs As New List(Of jyRecord)

        If TableManagement.Instance.Exists(database, tableName) = False Then
            Return Nothing
        End If

        Dim sql As String = $"
SELECT jy_chart, jy_yuhyung, jy_hcode, jy_mcode, jy_gu, jy_changeorder FROM {tableName} 
WHERE jy_chart IN ('{String.Join("','", charts)}')
AND jy_ymd = '{ymd}' 
AND jy_saup = '{saup}'
AND jy_weibgu = '{weibgu}'
AND jy_yscode <> ''
AND jy_dc <> '1' "

        Using reader = MyReader(DbConnection, sql, database)
            While reader.Read
                Dim jr As New jyRecord
                jr.SetFieldsFromStruct(reader)
                jrs.Add(jr)
            End While
        End Using

        Return jrs.ToLookup(Function(x) (x.Chart, x.Yuhyung))
    End Function
    ''' <summary>
    ''' Unlike GetChartLookup, a missing month table yields an empty list rather than Nothing.
    ''' </summary>
    Public Shared Function GetJyRs(saup As String, ymd As String, chart As String, weibgu As String, yuhyung As String, hanbang As Boolean) As List(Of jyRecord)
        Dim tableName As String = $"jy{Left(ymd, 6)}"
        Dim database As String = If(hanbang, WSREC.MisDir, WSREC.JinryoDir) & saup
        Dim jrs As New List(Of jyRecord)
        If TableManagement.Instance.Exists(database, tableName) = False Then
            Return jrs
        End If

        Dim sql = $"
SELECT jy_hcode, jy_mcode, jy_gu, jy_changeorder FROM {tableName}
WHERE jy_saup = '{saup}'
AND jy_chart = '{chart}'
AND jy_weibgu = '{weibgu}'
AND jy_yuhyung = '{yuhyung}'
AND jy_ymd = '{ymd}'
AND jy_dc <> '1' "

        Using reader = MyReader(DbConnection, sql, database)
            While reader.Read
                Dim jr As New jyRecord
                jr.SetFieldsFromStruct(reader)
                jrs.Add(jr)
            End While
        End Using

        Return jrs
    End Function
    ''' <summary>
    ''' Lists the names of uncoded instruction rows, meaning those with an empty jy_yscode, for one
    ''' visit in the constructor's table. GROUP BY keeps each name once, ordered by the earliest
    ''' jy_dd and then jy_dup among its rows.
    ''' </summary>
    Public Function GetJisiOrders(saup As String, chart As String, ymd As String, weibgu As String, yuhyung As String) As List(Of String)
        Dim sql As String = $" 
SELECT jy_myung  
FROM {_table} 
WHERE jy_saup = '{saup}' 
AND jy_weibgu = '{weibgu}' 
AND jy_chart = '{chart}' 
AND jy_yuhyung = '{yuhyung}' 
AND jy_ymd = '{ymd}' 
AND jy_yscode   = ''  
AND jy_dc <> '1' 
GROUP BY jy_myung 
ORDER BY MIN(jy_dd) ASC, MIN(jy_dup) ASC "
        Using reader = MyReader(DbConnection, sql, _database)
            Dim jisiOrders As New List(Of String)
            While reader.Read()
                ' Appending "" turns a DBNull into an empty string before trimming.
                jisiOrders.Add(Trim(reader("jy_myung") & ""))
            End While
            Return jisiOrders
        End Using
    End Function

    Public Function GetStructsForPrint(saup As String, chart As String, ymd As String, weibgu As String, yuhyung As String, jinchal As String, printType As DoctorOrderPrintType) As List(Of jyRecord)
        Dim sql As String = $"
SELECT jy_myung, jy_yongbup, jy_ilto, jy_haesu, jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_gu, jy_dup, jy_yscode, jy_dd, jy_tewonyak 
FROM  {_table}
WHERE jy_saup = '{saup}' 
AND jy_weibgu = '{weibgu}' 
AND jy_chart = '{chart}' 
AND jy_yuhyung = '{yuhyung}' 
AND jy_ymd  = '{ymd}' 
AND jy_dc <> '1' "

        ' The jinchal filter applies only when UseJinchal is true for the saup. Otherwise rows
        ' from every jinchal of the day are returned.
        If UseJinchal(saup) Then
            sql &= $" 
AND jy_jinchal = '{jinchal}' "
        End If

        ' Each listed print type narrows by hcode and, for the discharge cases, by jy_tewonyak.
        ' Any other value adds no filter.
        Select Case printType

            Case DoctorOrderPrintType.원내약_전체
                sql &= vbCrLf & "AND jy_hcode = '03' "

            Case DoctorOrderPrintType.원내약_퇴원약만
                sql &= vbCrLf & "AND jy_hcode = '03'" & vbCrLf & "AND jy_tewonyak = '1' "

            Case DoctorOrderPrintType.원내약_퇴원약제외
                sql &= vbCrLf & "AND jy_hcode = '03'" & vbCrLf & "AND jy_tewonyak <> '1' "

            Case DoctorOrderPrintType.원내약및주사
                sql &= vbCrLf & "AND jy_hcode IN ('03', '04') "

        End Select

        sql &= vbCrLf & "ORDER BY jy_dd ASC, jy_dup ASC  "

        Using reader = MyReader(DbConnection, sql, _database)
            Dim jrs As New List(Of jyRecord)
            While reader.Read()
                Dim jr As New jyRecord
                jr.SetFieldsFromStruct(reader)
                jrs.Add(jr)
            End While

            Return jrs
        End Using

    End Function
    ''' <summary>
    ''' Reads only the quantity columns of one row, or returns Nothing when jyAuto has no row.
    ''' </summary>
    Public Function GetJyByAuto(jyAuto As Integer) As jyRecord
        Dim sql As String = $"
SELECT jy_ilto, jy_haesu, jy_chongto 
FROM {_table}
WHERE jy_auto = {jyAuto}"

        Using reader = MyReader(DbConnection, sql, _database)
            If reader.Read() Then
                Dim jyr As New jyRecord
                jyr.SetFieldsFromStruct(reader)
                Return jyr
            End If
            Return Nothing
        End Using
    End Function

    ''' <summary>
    ''' Reads a wider column set for one row through My_Reader rather than MyReader, and returns
    ''' Nothing when no row matches.
    ''' </summary>
    Public Function GetJyByAuto2(jyAuto As Integer) As jyRecord
        Dim sql As String = $"
SELECT jy_hcode, jy_mcode, jy_gu, jy_wecode, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, 
jy_simya, jy_gschk, jy_dpgubun, jy_dpcode, jy_sutakkiho, jy_etc3, jy_etc4, jy_etc20, jy_etc26
FROM {_table}
WHERE jy_auto = {jyAuto} "
        Using reader = My_Reader(DbConnection, sql, _database)
            If reader.Read() Then
                Dim jyr As New jyRecord
                jyr.SetFieldsFromStruct(reader)
                Return jyr
            End If
            Return Nothing
        End Using
    End Function

    ''' <summary>True when someone other than the user wrote a live order of the visit on the day.</summary>
    Public Shared Function IsDifferentIdExistsOnDay(user As cspVarSetup.clsVarSetup.userRecord, saup As String, ymd As String, chart As String,
                                                    weibgu As String, yuhyung As String, jinchal As String) As Boolean
        Dim tableName As String = $"jy{Left(ymd, 6)}"
        ' The database is always under JinryoDir, whatever the saup setup. A missing month table
        ' means no such order can exist.
        Dim database As String = WSREC.JinryoDir & saup
        If TableManagement.Instance.Exists(database, tableName) = False Then Return False
        Dim sql = $"
SELECT 1 FROM {tableName}
WHERE jy_saup = @saup AND jy_chart = @chart AND jy_weibgu = @weibgu AND jy_yuhyung = @yuhyung
AND jy_jinchal = @jinchal AND jy_ymd = @ymd AND jy_username <> @id AND jy_dc <> '1' "
        ' The @ names are filled from the anonymous object's property names, and user.ID is
        ' exposed as id.
        Return DpQuery(Of Integer)(DbConnection, sql, New With {saup, chart, weibgu, yuhyung, jinchal, ymd, .id = user.ID}, database).Any()
    End Function

    ''' <summary>True when an order of the visit on the day is already reported to the narcotics (NIMS) system.</summary>
    Public Shared Function IsNimsReportCompletedOnDay(saup As String, ymd As String, chart As String, weibgu As String,
                                                      yuhyung As String, jinchal As String) As Boolean
        Dim sql = "
SELECT 1 FROM nimsreport
WHERE nr_saup = @saup AND nr_chart = @chart AND nr_weibgu = @weibgu AND nr_yuhyung = @yuhyung
AND nr_jinchal = @jinchal AND nr_ymd = @ymd AND nr_status = '1' "
        ' Report status '1' marks a completed report.
        Return DpQuery(Of Integer)(DbConnection, sql, New With {saup, chart, weibgu, yuhyung, jinchal, ymd}, WSREC.DBDir).Any()
    End Function

    ''' <summary>True when the order jyAuto is already reported to the narcotics (NIMS) system.</summary>
    Public Shared Function IsNimsReportCompleted(saup As String, ymd As String, jyAuto As Double) As Boolean
        Dim sql = "SELECT 1 FROM nimsreport WHERE nr_saup = @saup AND nr_ymd = @ymd AND nr_jyauto = @jyAuto AND nr_status = '1' "
        ' Matches a single order through nr_jyauto rather than by visit keys.
        Return DpQuery(Of Integer)(DbConnection, sql, New With {saup, ymd, jyAuto}, WSREC.DBDir).Any()
    End Function
End Class
