' Stand-in for the maker's cspModCommon.JdData: reads and updates the registration queue (jd) of the shared database.
Namespace cspModCommon
    Public Class JdData
        ''' <summary>The jd rows of one registration: each key given (Nothing = any) narrows the rows; where is added after them.</summary>
        Public Shared Function GetList(fields As String, saup As String, chart As String, ymd As String, yuhyung As String, jinchal As String, Optional where As String = "") As List(Of JdModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM jd WHERE 1=1 {KeyWhere(saup, ymd, chart, yuhyung, jinchal)} {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of JdModel)(r)).ToList()
        End Function

        ''' <summary>UPDATE jd SET setQuery for the rows of one registration (and where).</summary>
        Public Shared Sub Update(saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String, setQuery As String, Optional where As String = "")
            modCommon.My_EXECUTE(modCommon.DbConnection, $"UPDATE jd SET {setQuery} WHERE 1=1 {KeyWhere(saup, ymd, chart, yuhyung, jinchal)} {where}", modCommon.WSREC.DBDir)
        End Sub

        Private Shared Function KeyWhere(saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String) As String
            Dim w As String = ""
            For Each kv In {("jd_saup", saup), ("jd_ymd", ymd), ("jd_chart", chart), ("jd_yuhyung", yuhyung), ("jd_jinchal", jinchal)}
                If kv.Item2 IsNot Nothing Then w &= $" AND {kv.Item1} = '{modCommon.SqlStr(kv.Item2)}'"
            Next
            Return w
        End Function
    End Class
End Namespace
