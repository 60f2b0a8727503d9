' Writes, deletes and queries rows of a caller-chosen dd table. GetExecutor hands out an Executor
' bound to the table name and the constructor's flag. AddValues only buffers one value tuple per
' row, and Commit sends every buffered tuple as one multi-row REPLACE INTO, then empties the
' buffer. DeleteDD, GetDdChoJae and HistoryMaxDupSeek run at once, so they neither see nor affect
' rows still waiting for Commit. The flag picks a 36-column or a 30-column layout, and the column
' list in Commit and the tuple built in AddValues must stay in the same order.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon

Public Class DdRepository
    Private ReadOnly _hanbang As Boolean
    Public Sub New(hanbang As Boolean)
        _hanbang = hanbang
    End Sub

    Public Function GetExecutor(ddTbl As String) As IExecutor
        Return New Executor(ddTbl, _hanbang)
    End Function

    ''' <summary>
    ''' Holds the pending value tuples between AddValues and Commit; each GetExecutor call makes a
    ''' new instance, so separate executors keep separate buffers.
    ''' </summary>
    Private Class Executor
        Implements IExecutor
        Private _valuesQueries As List(Of String) = New List(Of String)
        Private _ddTbl As String
        Private _hanbang As Boolean
        Public Sub New(ddTbl As String, hanbang As Boolean)
            _ddTbl = ddTbl
            _hanbang = hanbang
        End Sub

        Public Sub Commit() Implements ICommit.Commit
            ' With nothing buffered no statement is sent, since VALUES followed by an empty list
            ' is not valid SQL.
            If _valuesQueries.Count = 0 Then Return

            Dim sSql As String
            ' Each column list must match, position for position, the tuple AddValues builds for
            ' the same flag.
            If _hanbang Then
                sSql = $"
REPLACE INTO {_ddTbl}(
dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, 
dd_ibymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, 
dd_ilto, dd_haesu, dd_chongto, dd_yongbup, dd_gupyeo, dd_yewe,
dd_gyobu, dd_username, dd_basis, dd_secode, dd_chim, dd_hyul1,
dd_hyul2, dd_hyul3, dd_etc1, dd_etc2, dd_etc3, dd_chamgo,
dd_hcode, dd_mcode, dd_seq, dd_mcseq, dd_etc4, dd_etc5"

            Else
                sSql = $"
REPLACE INTO {_ddTbl}(
dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, 
dd_ibymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, 
dd_ilto, dd_haesu, dd_chongto, dd_yongbup, dd_gupyeo, dd_yewe,
dd_gyobu, dd_username, dd_chamgo, dd_hcode, dd_mcode, dd_seq, 
dd_mcseq, dd_etc1, dd_etc2, dd_etc3, dd_etc4, dd_etc5"
            End If


            sSql &= $"
) VALUES {String.Join(",", _valuesQueries)}"
            My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            ' Reached only after My_EXECUTE returns; if it throws, the tuples stay buffered for a
            ' later Commit.
            _valuesQueries.Clear()
        End Sub



        Public Sub AddValues(dd As DdModel) Implements IExecutor.AddValues
            ' dd.etc5 is rewritten in place: blank becomes an unquoted MySQL expression so the
            ' server stamps the current time as yyyyMMddHHmmss, otherwise the value is wrapped in
            ' quotes, which is why both tuples insert etc5 without quotes.
            If dd.etc5 = "" Then
                dd.etc5 = "DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
            Else
                dd.etc5 = $"'{SqlStr(dd.etc5, 0)}'"
            End If

            Dim query As String

            If _hanbang Then
                ' dup, seq and mcseq go in without quotes and must render as SQL numbers; every
                ' other field is a quoted string.
                query = $"(
'{SqlStr(dd.saup, 0)}', '{SqlStr(dd.weibgu, 0)}', '{SqlStr(dd.chart, 0)}', '{SqlStr(dd.yuhyung, 0)}', '{SqlStr(dd.jinchal, 0)}', '{SqlStr(dd.ymd, 0)}', 
'{SqlStr(dd.ibymd, 0)}', {dd.dup}, '{SqlStr(dd.chojae, 0)}', '{SqlStr(dd.gubun, 0)}', '{SqlStr(dd.code, 0)}', '{SqlStr(dd.myung, 0)}',
'{SqlStr(dd.ilto, 0)}', '{SqlStr(dd.haesu, 0)}', '{SqlStr(dd.chongto, 0)}', '{SqlStr(dd.yongbup, 0)}', '{SqlStr(dd.gupyeo, 0)}', '{SqlStr(dd.yewe, 0)}',
'{SqlStr(dd.gyobu, 0)}', '{SqlStr(dd.username, 0)}', '{SqlStr(dd.basis, 0)}', '{SqlStr(dd.secode, 0)}', '{SqlStr(dd.chim, 0)}', '{SqlStr(dd.hyul1, 0)}',
'{SqlStr(dd.hyul2, 0)}','{SqlStr(dd.hyul3, 0)}', '{SqlStr(dd.etc1, 0)}', '{SqlStr(dd.etc2, 0)}', '{SqlStr(dd.etc3, 0)}', '{SqlStr(dd.chamgo, 0)}',
'{SqlStr(dd.hcode, 0)}', '{SqlStr(dd.mcode, 0)}', {dd.seq}, {dd.mcseq}, '{SqlStr(dd.etc4, 0)}', {dd.etc5}
)"
            Else
                query = $"(
'{SqlStr(dd.saup, 0)}', '{SqlStr(dd.weibgu, 0)}', '{SqlStr(dd.chart, 0)}', '{SqlStr(dd.yuhyung, 0)}', '{SqlStr(dd.jinchal, 0)}', '{SqlStr(dd.ymd, 0)}', 
'{SqlStr(dd.ibymd, 0)}', {dd.dup}, '{SqlStr(dd.chojae, 0)}', '{SqlStr(dd.gubun, 0)}', '{SqlStr(dd.code, 0)}', '{SqlStr(dd.myung, 0)}',
'{SqlStr(dd.ilto, 0)}', '{SqlStr(dd.haesu, 0)}', '{SqlStr(dd.chongto, 0)}', '{SqlStr(dd.yongbup, 0)}', '{SqlStr(dd.gupyeo, 0)}', '{SqlStr(dd.yewe, 0)}',
'{SqlStr(dd.gyobu, 0)}', '{SqlStr(dd.username, 0)}', '{SqlStr(dd.chamgo, 0)}', '{SqlStr(dd.hcode, 0)}', '{SqlStr(dd.mcode, 0)}', {dd.seq}, 
{dd.mcseq}, '{SqlStr(dd.etc1, 0)}', '{SqlStr(dd.etc2, 0)}', '{SqlStr(dd.etc3, 0)}', '{SqlStr(dd.etc4, 0)}', {dd.etc5}
)"
            End If


            _valuesQueries.Add(query)
        End Sub

        ''' <summary>
        ''' Runs immediately and removes the day's kind-'A' rows with this code for the same site,
        ''' weibgu, chart, yuhyung and jinchal.
        ''' </summary>
        Public Sub DeleteDD(dd As DdModel) Implements IExecutor.DeleteDD
            Dim sSql = $" 
      DELETE FROM {_ddTbl}
      WHERE dd_saup = '{SqlStr(dd.saup, 0)}'
      AND dd_weibgu = '{SqlStr(dd.weibgu, 0)}'
      AND dd_chart = '{SqlStr(dd.chart, 0)}'
      AND dd_yuhyung = '{SqlStr(dd.yuhyung, 0)}'
      AND dd_ymd = '{SqlStr(dd.ymd, 0)}'
      AND dd_gubun = 'A'
      AND dd_jinchal = '{SqlStr(dd.jinchal, 0)}'
      AND dd_code = '{SqlStr(dd.code, 0)}' "
            modCommon.My_EXECUTE(modCommon.DbConnection, sSql, WSREC.DBDir)
        End Sub

        ''' <summary>
        ''' Reads jr_auto and jr_chojae for the visit from the month table "jr" plus the first six
        ''' characters of Jm.Ymd, in a database picked by the flag plus the site. If several rows
        ''' match, the last one read wins; if none match, kAuto stays 0 and the result is empty, as
        ''' it is whenever jr_auto is 0.
        ''' </summary>
        Public Function GetDdChoJae(Jm As JcModel) As String Implements IExecutor.GetDdChoJae
            Dim kDir As String
            If _hanbang Then
                kDir = WSREC.MisDir & Jm.Saup
            Else
                kDir = WSREC.JinryoDir & Jm.Saup
            End If


            Dim kTbl As String = $"jr{Left(Jm.Ymd, 6)}"
            Dim kChojae As String = ""
            Dim kSql As String
            Dim kAuto As Double

            kSql = $" SELECT jr_auto, jr_chojae FROM {kTbl} 
             WHERE jr_saup = '{SqlStr(Jm.Saup, 0)}'
             AND jr_weibgu = '{SqlStr(Jm.Weibgu, 0)}'
             AND jr_chart = '{SqlStr(Jm.Chart, 0)}'
             AND jr_yuhyung = '{SqlStr(Jm.Yuhyung, 0)}'
             AND jr_jinchal = '{SqlStr(Jm.Jinchal, 0)}'
             AND jr_ymd = '{SqlStr(Jm.Ymd, 0)}' "
            My_SELECT(DbConnection, kSql, kDir)
            Using kReader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, kSql, kDir)
                While kReader.Read
                    kAuto = kReader.Item("jr_auto")
                    kChojae = kReader.Item("jr_chojae")
                End While
            End Using

            If kAuto = 0 Then
                GetDdChoJae = ""
            Else
                GetDdChoJae = kChojae
            End If
        End Function

        ''' <summary>
        ''' Returns the highest dd_dup for the patient's day, or 0 when no row matches because of
        ''' IFNULL. With add, only kind-'A' rows with JC.Spcode count; the jinchal filter joins only
        ''' when the site's setup10 is M or setup28 is Y.
        ''' </summary>
        Public Function HistoryMaxDupSeek(JC As JcModel, Optional add As Boolean = False) As Integer Implements IExecutor.HistoryMaxDupSeek
            Dim kRet As Integer = 0

            Dim sSql = $"
SELECT IFNULL(MAX(dd_dup), 0) AS maxDup
FROM {_ddTbl} 
WHERE dd_saup = '{SqlStr(JC.Saup, 0)}' 
AND dd_weibgu = '{SqlStr(JC.Weibgu, 0)}' 
AND dd_chart= '{SqlStr(JC.Chart, 0)}' 
AND dd_yuhyung = '{SqlStr(JC.Yuhyung, 0)}'
AND dd_ymd = '{SqlStr(JC.Ymd, 0)}' "

            If add Then
                sSql &= $" AND dd_gubun = 'A' 
                  AND dd_code = '{SqlStr(JC.Spcode, 0)}' "
            End If

            If UCase(Trim(PatientSetupRecords(JC.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(JC.Saup).kSetup28)) = "Y" Then
                sSql &= $"
AND dd_jinchal = '{SqlStr(JC.Jinchal, 0)}' "
            End If


            Dim kTable = My_SELECT(DbConnection, sSql, WSREC.DBDir)
            ' DataTable falls back to a case-insensitive column name match, so "maxdup" finds the
            ' maxDup alias.
            If kTable.Rows.Count > 0 AndAlso Not IsDBNull(kTable.Rows(0)("maxdup")) Then
                kRet = kTable.Rows(0)("maxdup")
            End If

            kTable.Dispose()

            Return kRet
        End Function

    End Class


    Public Interface ICommit
        Sub Commit()
    End Interface

    ''' <summary>
    ''' Buffered inserts through AddValues and Commit, plus delete and lookup calls that act at
    ''' once.
    ''' </summary>
    Public Interface IExecutor
        Inherits ICommit
        Sub AddValues(dd As DdModel)
        Function GetDdChoJae(Jm As JcModel) As String
        Function HistoryMaxDupSeek(JC As JcModel, Optional [add] As Boolean = False) As Integer
        Sub DeleteDD(dd As DdModel)
    End Interface
End Class
