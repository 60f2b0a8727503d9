' Part of the cspModCommon stand-in: the one reader behind its *Data classes (rows of a table as models).
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Friend Module DataRows
        ''' <summary>SELECT fields FROM table WHERE 1=1 where (the callers' own condition text), each row as a T.</summary>
        Friend Function Load(Of T As New)(table As String, fields As String, where As String, Optional db As String = Nothing, Optional param As Object = Nothing) As List(Of T)
            Dim f = If(String.IsNullOrWhiteSpace(fields), "*", fields)
            Dim dt As New DataTable
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(If(db, modCommon.WSREC.DBDir))
                dt.Load(Dapper.SqlMapper.ExecuteReader(c, $"SELECT {f} FROM {table} WHERE 1=1 {where}", param))
            End Using
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                     Dim m As New T
                                                     ConvenientLib.Common.Sqls.DataReaderEx.SetFieldsFromStruct(m, r)
                                                     Return m
                                                 End Function).ToList()
        End Function
        Friend Function Scalar(sql As String, param As Object, Optional db As String = Nothing) As String
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(If(db, modCommon.WSREC.DBDir))
                Dim r = Dapper.SqlMapper.ExecuteScalar(c, sql, param)
                Return If(r Is Nothing OrElse IsDBNull(r), "", CStr(r))
            End Using
        End Function
        Friend Function Exists(sql As String, param As Object, Optional db As String = Nothing) As Boolean
            Return Scalar(sql, param, db) <> ""
        End Function
        Friend Function TableExists(db As String, table As String) As Boolean
            Return Exists("SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @t", New With {db, .t = table}, db)
        End Function
        Friend Function Esc(v As Object) As String
            Return MySqlHelper.EscapeString(If(v Is Nothing OrElse IsDBNull(v), "", CStr(v)))
        End Function
    End Module
End Namespace
