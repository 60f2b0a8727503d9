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

End Class
