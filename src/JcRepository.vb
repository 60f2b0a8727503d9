Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports ConvenientLib.Common.Sqls

''' <summary>
''' Reads go to the database and table given at construction, not the default directory.
''' </summary>
Public Class JcRepository
    Private ReadOnly _database As String
    Private ReadOnly _table As String

    Public Sub New(database As String, table As String)
        _database = database
        _table = table
    End Sub

    Public Shared Function Create(database As String, table As String) As JcRepository
        Return New JcRepository(database, table)
    End Function
    ''' <summary>
    ''' 처방에 의해 jc_chgubun = '1' 신규등록된 참고사항 레코드
    ''' </summary>
    Public Function GetChamgoRecords(saup As String,
                              weibgu As String,
                              chart As String,
                              yuhyung As String,
                              sYmd As String,
                              eYmd As String) As List(Of jcRecord)
        ' The date range includes both sYmd and eYmd. The comparison is by string, so both ends
        ' need the same format as jc_ymd.
        Dim sSql = $"
SELECT jc_jrauto, jc_saup, jc_weibgu, jc_chart, jc_yuhyung, jc_jinchal, jc_dd, jc_dup,
       jc_ymd, jc_spgubun, jc_spcode, jc_yscode, jc_jydup, jc_chamgo, jc_etc1
FROM {_table} 
WHERE jc_saup = '{SqlStr(saup, 0)}' 
AND jc_weibgu = '{SqlStr(weibgu, 0)}' 
AND jc_chart = '{SqlStr(chart, 0)}' 
AND jc_yuhyung = '{SqlStr(yuhyung, 0)}' 
AND jc_ymd >= '{SqlStr(sYmd, 0)}' 
AND jc_ymd <= '{SqlStr(eYmd, 0)}' 
AND jc_chgubun = '1' "

        ' The reader is disposed when the Using block exits. No match gives an empty list, never
        ' Nothing.
        Using kReader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sSql, _database)

            Dim records As New List(Of jcRecord)
            While kReader.Read
                Dim record As jcRecord = Nothing
                DataReaderEx.SetFieldsFromStruct(record, kReader)
                records.Add(record)
            End While

            Return records
        End Using
    End Function

    ''' <summary>The notes of one site: the month tables jc yyyyMM of its visit database.</summary>
    Public Sub New(saup As String)
        Me.New(WSREC.JinryoDir & saup, "")
        _saup = saup
    End Sub
    Private ReadOnly _saup As String

    Private Shared Function MonthTable(ymd As String) As String
        Return "jc" & Left(ymd, 6)
    End Function

    ''' <summary>
    ''' Adding puts the note after the day's other notes (next jc_dup); otherwise it takes the
    ''' place of the day's note with the same code (the next place when there is none). The entry time is now.
    ''' </summary>
    Public Sub SetJcModelDataBySetting(jc As JcModel, isAdd As Boolean)
        jc.Dup = 1
        jc.Indate = Format(Now, "yyyyMMddHHmmss")
        If Not TableManagement.Instance.Exists(_database, MonthTable(jc.Ymd)) Then Return
        Dim sql = $"SELECT IF(@Replace AND MIN(IF(jc_spcode = @Spcode AND jc_jinchal = @Jinchal, jc_dup, NULL)) IS NOT NULL, MIN(IF(jc_spcode = @Spcode AND jc_jinchal = @Jinchal, jc_dup, NULL)), IFNULL(MAX(jc_dup), 0) + 1) FROM {MonthTable(jc.Ymd)} WHERE jc_saup = @Saup AND jc_weibgu = @Weibgu AND jc_chart = @Chart AND jc_yuhyung = @Yuhyung AND jc_ymd = @Ymd "
        jc.Dup = DpQuery(Of Integer)(DbConnection, sql, New With {jc.Saup, jc.Weibgu, jc.Chart, jc.Yuhyung, jc.Ymd, jc.Spcode, jc.Jinchal, .Replace = Not isAdd}, _database).FirstOrDefault()
    End Sub

    ''' <summary>Writes the note (a row of the same day, kind and place is replaced).</summary>
    Public Sub Save(jc As JcModel)
        TableCreate(DbConnection, "jinryo", _database, MonthTable(jc.Ymd))
        Dim sql = $"
REPLACE INTO {MonthTable(jc.Ymd)} (jc_saup, jc_weibgu, jc_chart, jc_yuhyung, jc_jinchal, jc_ymd, jc_dd, jc_dup,
 jc_chgubun, jc_spgubun, jc_spcode, jc_chamgo, jc_username, jc_indate)
VALUES (@Saup, @Weibgu, @Chart, @Yuhyung, @Jinchal, @Ymd, @Dd, @Dup, @Chgubun, @Spgubun, @Spcode, @Chamgo, @Username, @Indate) "
        DpExecute(DbConnection, sql, New With {jc.Saup, jc.Weibgu, jc.Chart, jc.Yuhyung, jc.Jinchal, jc.Ymd, jc.Dd, jc.Dup,
                                               jc.Chgubun, jc.Spgubun, jc.Spcode, jc.Chamgo, jc.Username, jc.Indate}, _database)
    End Sub

    ''' <summary>Deletes the note of the day with the note's code.</summary>
    Public Sub Delete(jc As JcModel)
        If Not TableManagement.Instance.Exists(_database, MonthTable(jc.Ymd)) Then Return
        Dim sql = $"DELETE FROM {MonthTable(jc.Ymd)} WHERE jc_saup = @Saup AND jc_weibgu = @Weibgu AND jc_chart = @Chart AND jc_yuhyung = @Yuhyung AND jc_jinchal = @Jinchal AND jc_ymd = @Ymd AND jc_spcode = @Spcode "
        DpExecute(DbConnection, sql, New With {jc.Saup, jc.Weibgu, jc.Chart, jc.Yuhyung, jc.Jinchal, jc.Ymd, jc.Spcode}, _database)
    End Sub

    ''' <summary>
    ''' The notes of the patient from sYmd to eYmd (blank jinchal: every doctor). lastDayOnly keeps
    ''' only those of the latest day; without allKinds only batch notes (jc_spgubun 1) are read.
    ''' </summary>
    Public Function GetMChamgos(sYmd As String, eYmd As String, chart As String, weibgu As String, yuhyung As String,
                                jinchal As String, lastDayOnly As Boolean, Optional allKinds As Boolean = False) As List(Of JcModel)
        Dim list As New List(Of JcModel)
        Dim m = getDate(Left(sYmd, 6) & "01", Date.MinValue)
        While m <> Date.MinValue AndAlso m.ToString("yyyyMM") <= Left(eYmd, 6)
            Dim t = MonthTable(m.ToString("yyyyMMdd"))
            If TableManagement.Instance.Exists(_database, t) Then
                Dim sql = $"
SELECT jc_saup AS Saup, jc_weibgu AS Weibgu, jc_chart AS Chart, jc_yuhyung AS Yuhyung, jc_jinchal AS Jinchal, jc_ymd AS Ymd,
 jc_dd AS Dd, jc_dup AS Dup, jc_chgubun AS Chgubun, jc_spgubun AS Spgubun, jc_spcode AS Spcode, jc_chamgo AS Chamgo,
 jc_username AS Username, jc_indate AS Indate
FROM {t}
WHERE jc_saup = @saup AND jc_chart = @chart AND jc_weibgu = @weibgu AND jc_yuhyung = @yuhyung
AND jc_ymd >= @sYmd AND jc_ymd <= @eYmd AND (@jinchal = '' OR jc_jinchal = @jinchal) AND (@allKinds OR jc_spgubun = '1')
ORDER BY jc_ymd, jc_dup "
                list.AddRange(DpQuery(Of JcModel)(DbConnection, sql, New With {.saup = _saup, chart, weibgu, yuhyung, sYmd, eYmd, jinchal, allKinds}, _database))
            End If
            m = m.AddMonths(1)
        End While
        If lastDayOnly AndAlso list.Count > 0 Then
            Dim last = list.Max(Function(x) x.Ymd)
            list = list.Where(Function(x) x.Ymd = last).ToList
        End If
        Return list
    End Function
End Class
