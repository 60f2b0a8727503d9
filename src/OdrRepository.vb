' Reads orders from the odr table by patient and period through shared functions, and batches
' order writes through an instance. SaveToValues appends one VALUES tuple to a lazily created
' executor. Commit on that executor sends every pending tuple as a single INSERT ... ON DUPLICATE
' KEY UPDATE and then clears the repository's executor, so the next SaveToValues starts a new
' batch.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports ConvenientLib.Common.Sqls
Imports ComPublic.modEMRDurModule

Public Class OdrRepository
    Private _executer As QueryExecuter

    ''' <summary>
    ''' The executor is created on first use and shared by every later call until a commit succeeds.
    ''' The callback then resets the field to Nothing, so a new batch starts empty.
    ''' </summary>
    Friend ReadOnly Property Executor() As IQueryExecutor
        Get
            If _executer Is Nothing Then
                _executer = New QueryExecuter(Sub()
                                                  _executer = Nothing
                                              End Sub)
            End If
            Return _executer
        End Get
    End Property

    ''' <summary>
    ''' Returns the orders from the admission date ibymd through ymd that are not cancelled and have
    ''' a code or a name, ordered by day, gubun and dup.
    ''' </summary>
    Public Shared Function GetOdrsToPutPrnReadMethod(saup As String, chart As String, ymd As String, ibymd As String, pgName As String, isInsulin As Boolean) As List(Of OdrModel)
        Dim sql = $"
      SELECT or_auto, or_ymd, or_eymd, or_code, or_myung, or_ilto, 
      or_haesu, or_chongto, or_yongbup, or_chamgo, or_hcode,
      or_mcode, or_username, or_indate, or_onedose, or_interval,
      or_maxhaesu
FROM odr 
WHERE or_saup = '{SqlText(saup)}' 
AND or_chart = '{SqlText(chart)}' 
AND or_ymd >= '{SqlText(ibymd)}' 
AND or_ymd <= '{SqlText(ymd)}' 
AND or_dc <> '1' 
AND (or_code <> '' OR or_myung <> '')"
        ' Only the ward registration screen also requires the order to still be running on ymd.
        If pgName = "병동등록" Then sql &= $" 
AND or_eymd >= '{SqlText(ymd)}' "
        ' Insulin requests read gubun 'R' orders; all other requests read gubun 'C' and 'D'
        ' orders.
        If isInsulin Then
            sql &= " 
AND or_gubun = 'R' "
        Else
            sql &= "
AND or_gubun IN ( 'C', 'D' ) "
        End If
        sql &= " 
ORDER BY or_ymd, or_gubun, or_dup "

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim models As New List(Of OdrModel)
            Dim tmp As OdrModel
            Do While reader.Read
                tmp = New OdrModel
                tmp.SetFieldsFromStruct(reader)
                models.Add(tmp)
            Loop
            Return models
        End Using
    End Function

    ''' <summary>
    ''' Builds one UNION ALL query with a SELECT per stay, each keeping the orders active on that
    ''' stay's Ymd. For example, three stays give three SELECTs joined by two UNION ALLs. The result
    ''' is Nothing, not an empty list, when jdibs is empty or no row matches.
    ''' </summary>
    Public Shared Function GetStrcutsByJdibs(jdibs As List(Of JdIbRecord)) As List(Of OdrStruct)
        Dim result As List(Of OdrStruct) = Nothing
        Dim isFirst As Boolean = True
        Dim sql = New Text.StringBuilder
        For Each jdib In jdibs
            ' The separator goes before every SELECT except the first.
            If Not isFirst Then sql.AppendLine(" UNION ALL ")
            sql.AppendLine(
                $"SELECT or_saup, or_gubun, or_chart, 5 FROM odr 
                            WHERE or_chart = '{SqlText(jdib.Chart)}'
                              AND or_saup = '{SqlText(jdib.Saup)}'
                              AND or_ymd >= '{SqlText(jdib.Ibymd)}'  
                              AND or_ymd <= '{SqlText(jdib.Ymd)}'
                              AND or_eymd >= '{SqlText(jdib.Ymd)}' 
                              AND or_dc = '0'                               
                           ")
            isFirst = False
        Next
        ' If isFirst is still True, the loop never ran, so no query is sent.
        If isFirst Then Return result
        Using rder = MyReader(DbConnection, sql.ToString, WSREC.DBDir)
            Do While rder.Read
                ' The list is created only when the first row arrives.
                If result Is Nothing Then
                    result = New List(Of OdrStruct)
                End If
                Dim saup As String = rder!or_saup & ""
                Dim gubun As String = rder!or_gubun & ""
                Dim chart As String = rder!or_chart & ""
                result.Add(New OdrStruct(saup, chart, gubun))
            Loop
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Returns the gubun 'D' orders entered exactly on ymd for the given admission, sorted by dup.
    ''' </summary>
    Public Shared Function GetPrns(saup As String, chart As String, ymd As String, ibymd As String) As List(Of OdrModel)
        Dim sql = $"
SELECT or_myung, or_ilto, or_haesu, or_chongto, or_yongbup, or_dup FROM odr WHERE or_saup = '{SqlText(saup)}' 
AND or_chart = '{SqlText(chart)}' 
AND or_ibymd = '{SqlText(ibymd)}' 
AND or_gubun = 'D' 
AND or_ymd = '{SqlText(ymd)}' 
ORDER BY or_ymd ASC , or_dup ASC "

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim models As New List(Of OdrModel)
            Dim tmp As OdrModel
            Do While reader.Read
                tmp = New OdrModel
                tmp.SetFieldsFromStruct(reader)
                models.Add(tmp)
            Loop
            Return models
        End Using
    End Function

    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Only adds a tuple to the pending batch; nothing reaches the database until Commit is called
    ''' on the returned executor.
    ''' </summary>
    Friend Function SaveToValues(prnR As prnRecord,
                     dup As Integer, emrSignAuto As String) As IQueryExecutor
        Executor.AddValues(prnR, dup, emrSignAuto)
        Return Executor
    End Function

    Private Class QueryExecuter
        Implements IQueryExecutor

        Private _querys As List(Of String)
        Private _commitedAction As Action
        Public Sub New(p As Action)
            _querys = New List(Of String)
            _commitedAction = p
        End Sub

        ''' <summary>
        ''' With no pending tuples, it returns without running the callback, so the repository keeps
        ''' this executor.
        ''' </summary>
        Friend Sub Commit() Implements IQueryExecutor.Commit
            If _querys.Count = 0 Then Return
            ' For a row whose key already exists, only the listed columns are updated. or_update
            ' is set to the current time as yyyymmddhhmmss, and or_upuser is taken from the
            ' incoming or_username. Columns not listed, such as or_saup, or_chart, or_ymd,
            ' or_gubun, or_indate and or_insign, keep their stored values.
            Dim sql = $"
INSERT INTO odr(
 or_auto, or_saup, or_chart, or_ibymd, or_ymd, or_eymd,
 or_gubun, or_dup, or_code, or_myung, or_ilto, or_haesu, 
 or_chongto, or_yongbup, or_chamgo, or_onedose, or_interval, or_maxhaesu, 
 or_hcode, or_mcode, or_username, or_dc, or_indate, or_update, 
 or_dcdate, or_upuser, or_dcuser, or_insign, or_upsign, or_dcsign,
 or_incert, or_upcert, or_dccert, or_etc1, or_etc2, or_etc3, 
 or_etc4, or_etc5 
) VALUES {String.Join(",", _querys)}
ON DUPLICATE KEY UPDATE 
  or_code    = VALUES(or_code) 
, or_myung    = VALUES(or_myung) 
, or_ibymd    = VALUES(or_ibymd) 
, or_eymd     = VALUES(or_eymd) 
, or_dup      = VALUES(or_dup) 
, or_ilto     = VALUES(or_ilto) 
, or_haesu    = VALUES(or_haesu) 
, or_chongto  = VALUES(or_chongto) 
, or_yongbup  = VALUES(or_yongbup) 
, or_chamgo   = VALUES(or_chamgo) 
, or_onedose  = VALUES(or_onedose)
, or_interval = VALUES(or_interval)
, or_maxhaesu = VALUES(or_maxhaesu)
, or_hcode    = VALUES(or_hcode) 
, or_mcode    = VALUES(or_mcode) 
, or_update   = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, or_upsign   = VALUES(or_upsign) 
, or_upuser   = VALUES(or_username) "
            My_EXECUTE(DbConnection, sql, WSREC.DBDir)
            ' The callback runs only after My_EXECUTE returns. If it throws, the executor and its
            ' pending tuples remain in place.
            _commitedAction.Invoke
        End Sub

        Friend Sub AddValues(prnR As prnRecord, dup As Integer, emrSignAuto As String) Implements IQueryExecutor.AddValues
            ' The tuple must match the 38-column list in Commit position by position. Auto, dup,
            ' Ilto, Haesu and Chongto go in unquoted as numbers, or_dc is '0', or_insign takes
            ' emrSignAuto, and or_upsign and or_dcsign are NULL.
            Dim sql = $"
(
 {prnR.Auto}, '{SqlText(prnR.Saup)}', '{SqlText(prnR.Chart)}', '{SqlText(prnR.Ibymd)}', '{SqlText(prnR.Ymd)}', '{SqlText(prnR.Eymd)}',
 '{SqlText(prnR.Gubun)}', {dup}, '{SqlText(prnR.ysCode)}', '{SqlText(prnR.ysMyung)}', {prnR.Ilto}, {prnR.Haesu},
 {prnR.Chongto}, '{SqlText(prnR.Yongbup)}', '{SqlText(prnR.Chamgo)}', '{SqlText(prnR.oneDose)}', '{SqlText(prnR.interval)}', '{SqlText(prnR.maxHaesu)}',
 '{SqlText(prnR.hCode)}', '{SqlText(prnR.mCode)}', '{SqlText(prnR.Usernmae)}', '0', '{SqlText(prnR.inDate)}', '',
 '', '', '', '{SqlText(emrSignAuto)}', NULL, NULL,
 '{SqlText(prnR.inCert)}', '', '', '', '', '',
 '', ''
)"
            _querys.Add(sql)
        End Sub
    End Class

    ''' <summary>
    ''' Lets callers add rows and commit through SaveToValues without access to the private executor
    ''' class.
    ''' </summary>
    Friend Interface IQueryExecutor
        Sub AddValues(prnR As prnRecord, dup As Integer, emrSignAuto As String)

        Sub Commit()
    End Interface
End Class
