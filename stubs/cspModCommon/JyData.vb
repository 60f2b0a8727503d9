' Stand-in for the maker's cspModCommon.JyData: reads order rows (jy + yyyyMM of a site database): the list as jyRecord, one row as cspModels.Jinryo.Jy.
Imports Dapper
Imports cspModels.Jinryo

Namespace cspModCommon
    Public Class JyData
        ''' <summary>The rows of table tbName in database dbName with the fields given; where is extra WHERE text (after WHERE 1=1).</summary>
        Public Shared Function GetList(dbName As String, tbName As String, fields As String, where As String) As List(Of cspCalculateStructure.clsCalculateStructure.jyRecord)
            Return modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {tbName} WHERE 1=1 {where}", dbName).
                AsEnumerable().Select(Function(r) New cspCalculateStructure.clsCalculateStructure.jyRecord(r)).ToList()
        End Function
        ''' <summary>The first row found (an empty model when none).</summary>
        Public Shared Function GetModel(dbName As String, tbName As String, fields As String, where As String) As Jy
            cspModels.ColumnMap.Use()
            Return If(modCommon.DpQuery(Of Jy)(modCommon.DbConnection, $"SELECT {fields} FROM {tbName} WHERE 1=1 {where}", Nothing, dbName).FirstOrDefault(), New Jy)
        End Function
    End Class
End Namespace
