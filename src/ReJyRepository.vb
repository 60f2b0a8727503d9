' Keeps a scratch copy of order lines in a table of its own per machine in the test database.
' CreateTable prepares the table, Save writes order lines into it, GetModels and GetModelForSum
' read them back as DoctorJy objects, and DropTable removes the table when work is done. Two
' machines therefore never share rows.
Imports cspModCommon
Imports cspModCommon.modCommon

''' <summary>
''' 테이블이 rejy123456인 경우 DropTable은 해주어야 된다. 
''' </summary>
Public Class ReJyRepository
    ''' <summary>
    ''' Every statement here runs against this database, not WSREC.DBDir.
    ''' </summary>
    Private Const DATABASE As String = "test"

    ''' <summary>
    ''' The name is fixed when the instance is built, and only hyphens are replaced; for example, a
    ''' machine named WARD-PC-01 gives rejyWARD_PC_01.
    ''' </summary>
    Private ReadOnly _table As String = String.Format("rejy{0}", Replace(System.Environment.MachineName, "-", "_"))
    Public Sub Save(jr As cspCalculateStructure.clsCalculateStructure.jrRecord, jy As cspCalculateStructure.clsCalculateStructure.jyRecord, ymd As String, dup1 As Integer)
        ' REPLACE removes any row with the same primary key (saup, weibgu, chart, yuhyung,
        ' jinchal, ymd, dup) before inserting. Saving the same jy.Dup twice for one day therefore
        ' keeps only the last values, while dup1 is stored without being part of the key.
        Dim sql = $"
Replace INTO {_table}(
  jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd,
  jy_dup, jy_yscode, jy_myung, jy_yongbup, jy_ilto, jy_haesu, 
  jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_dup1, jy_tewonyak)
VALUES(
'{SqlText(jr.Saup)}','{SqlText(jr.Weibgu)}','{SqlText(jr.Chart)}','{SqlText(jr.Yuhyung)}','{SqlText(jr.Jinchal)}','{SqlText(ymd)}',
{jy.Dup},'{SqlText(jy.ysCode)}','{SqlText(jy.Myung)}','{SqlText(jy.Yongbup)}',{jy.Ilto},{jy.Haesu},
{jy.Chongto},'{SqlText(jy.Extendcode)}','{SqlText(jy.hCode)}','{SqlText(jy.mCode)}',{dup1},'{SqlText(jy.TewonYak)}') "
        My_EXECUTE(DbConnection, sql, DATABASE)
    End Sub

    Public Sub DropTable()
        Dim sql = $"DROP TABLE IF EXISTS {_table}"
        My_EXECUTE(DbConnection, sql, DATABASE)
    End Sub

    ''' <summary>
    ''' IF NOT EXISTS lets repeated calls keep existing rows. The Aria table is created with
    ''' Transactional=0.
    ''' </summary>
    Public Sub CreateTable()
        Dim sql = $" 
CREATE TABLE IF NOT EXISTS  {_table} ( 
jy_saup VARCHAR(2) NOT NULL, 
jy_weibgu VARCHAR(1) NOT NULL, 
jy_chart VARCHAR(8) NOT NULL, 
jy_yuhyung VARCHAR(2) NOT NULL, 
jy_jinchal VARCHAR(2) NOT NULL, 
jy_ymd VARCHAR(8) NOT NULL, 
jy_dup INTEGER NOT NULL, 
jy_yscode VARCHAR(8) DEFAULT '', 
jy_myung VARCHAR(255) DEFAULT '', 
jy_yongbup VARCHAR(100) DEFAULT '', 
jy_ilto DOUBLE, 
jy_haesu DOUBLE, 
jy_chongto DOUBLE, 
jy_extendcode VARCHAR(23) DEFAULT '', 
jy_hcode VARCHAR(2) DEFAULT '', 
jy_mcode VARCHAR(2) DEFAULT '', 
jy_dup1 INTEGER, 
jy_tewonyak VARCHAR(1) NOT NULL, 
PRIMARY KEY ( jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup ), 
INDEX JyIndex ( jy_chart, jy_ymd, jy_hcode, jy_mcode )) 
ENGINE=Aria, Row_Format=Page, Transactional=0 "
        My_EXECUTE(DbConnection, sql, DATABASE)
    End Sub

    Public Function GetModels(jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ymd As String) As List(Of DoctorJy)
        Dim sql = $"
SELECT jy_myung, jy_yongbup, jy_ilto, jy_haesu, jy_chongto, jy_extendcode, jy_hcode, jy_mcode, jy_dup1, jy_tewonyak
FROM {_table}
WHERE jy_saup = '{SqlText(jr.Saup)}' 
AND jy_weibgu = '{SqlText(jr.Weibgu)}' 
AND jy_chart = '{SqlText(jr.Chart)}' 
AND jy_yuhyung = '{SqlText(jr.Yuhyung)}' 
AND jy_ymd  = '{SqlText(ymd)}' "
        ' Only when UseJinchal is true for the site is the jinchal value filtered; otherwise rows
        ' of every jinchal for that patient and day are returned.
        If UseJinchal(jr.Saup) Then
            sql += $"
AND jy_jinchal = '{SqlText(jr.Jinchal)}' "
        End If
        ' Rows with a higher hcode come first, then the rows are ordered by tewonyak, dup and
        ' dup1.
        sql += "
ORDER BY jy_hcode DESC, jy_tewonyak, jy_dup  ASC  ,  jy_dup1 ASC "

        Using reader = MyReader(DbConnection, sql, DATABASE)
            Dim result = New List(Of DoctorJy)
            While reader.Read
                ' Every row read here is marked with Gubun "JY".
                Dim jy = New DoctorJy(reader) With {.Gubun = "JY"}
                result.Add(jy)
            End While
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Unlike GetModels, this always filters on jinchal. It matches one code, usage and tewonyak
    ''' value, and returns the first matching row or Nothing.
    ''' </summary>
    Public Function GetModelForSum(jr As cspCalculateStructure.clsCalculateStructure.jrRecord, jy As cspCalculateStructure.clsCalculateStructure.jyRecord, ymd As String) As DoctorJy
        Dim sql = $"
SELECT jy_yscode , jy_ilto , jy_dup , jy_haesu FROM {_table}
WHERE  jy_saup = '{SqlText(jr.Saup)}' 
AND jy_weibgu = '{SqlText(jr.Weibgu)}'
AND jy_chart = '{SqlText(jr.Chart)}' 
AND jy_yuhyung = '{SqlText(jr.Yuhyung)}' 
AND jy_jinchal = '{SqlText(jr.Jinchal)}'
AND jy_ymd  = '{SqlText(ymd)}' 
AND jy_yscode = '{SqlText(jy.ysCode)}'  
AND jy_yongbup = '{SqlText(jy.Yongbup)}'
AND jy_tewonyak = '{SqlText(jy.TewonYak)}' "
        Using reader = MyReader(DbConnection, sql, DATABASE)
            Return If(reader.Read, New DoctorJy(reader), Nothing)
        End Using
    End Function

    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
End Class
