' Stand-in for the maker's cspModCommon.SdData: the payment waiting rows (sd) as SdModel: read, change and add.
Imports Dapper
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class SdData
        Private Shared ReadOnly Columns As String() = {"saup", "weibgu", "chart", "yuhyung", "jinchal", "ymd", "time", "sunapchk",
            "sunapkumak", "boninkumak", "chongkumak", "chungkumak", "bigupkumak", "username", "suname", "kwamok", "duty",
            "etc1", "etc2", "etc3", "etc4", "etc5", "etc6", "etc7", "etc8"}
        ''' <summary>SELECT fields FROM sd WHERE 1=1 where, each row as an SdModel.</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of SdModel)
            Return DataRows.Load(Of SdModel)("sd", fields, where)
        End Function
        ''' <summary>Writes every column of model over the sd rows matching where (text after WHERE 1=1).</summary>
        Public Shared Sub Update(model As SdModel, where As String)
            Execute($"UPDATE sd SET {String.Join(", ", Columns.Select(Function(c) $"sd_{c} = @{c}"))} WHERE 1=1 {where}", model)
        End Sub
        Public Shared Sub Insert(model As SdModel)
            Execute($"INSERT INTO sd ({String.Join(", ", Columns.Select(Function(c) "sd_" & c))}) VALUES ({String.Join(", ", Columns.Select(Function(c) "@" & c))})", model)
        End Sub
        Private Shared Sub Execute(sql As String, model As SdModel)
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                c.Execute(sql, model)
            End Using
        End Sub
    End Class
End Namespace
