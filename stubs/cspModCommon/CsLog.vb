' Stand-in for the maker's cspModCommon.CsLog: keeps a copy of rows before they change: the rows of db.table matching the condition go into its log table (db + "log" . table + "log") with the kind, user and time in its prefix_logkind, prefix_loguser and prefix_logdatetime columns.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class CsLog
        ''' <summary>Logs the rows of db.table matching where (text after WHERE 1=1); the column prefix is read from the table.</summary>
        Public Shared Sub Save(db As String, table As String, kind As SaveLogKind, user As String, where As String)
            SaveJ(db, table, "", kind, user, where)
        End Sub
        ''' <summary>As Save, with the column prefix given (e.g. "js").</summary>
        Public Shared Sub SaveJ(db As String, table As String, prefix As String, kind As Object, user As String, where As String)
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open()
                Dim cols = Columns(c, db, table)
                Dim logCols = Columns(c, db & "log", table & "log")
                If cols.Count = 0 OrElse logCols.Count = 0 Then Return
                If prefix = "" Then prefix = cols(0).Split("_"c)(0)
                Dim extra As New List(Of String), vals As New List(Of String)
                For Each e In {("logkind", "@kind"), ("loguser", "@user"), ("logdatetime", "NOW()")}
                    If logCols.Contains($"{prefix}_{e.Item1}", StringComparer.OrdinalIgnoreCase) Then extra.Add($"`{prefix}_{e.Item1}`") : vals.Add(e.Item2)
                Next
                Dim both = cols.Where(Function(x) logCols.Contains(x, StringComparer.OrdinalIgnoreCase) AndAlso Not extra.Contains($"`{x}`", StringComparer.OrdinalIgnoreCase)).Select(Function(x) $"`{x}`").ToList()
                Dim sql = $"INSERT INTO `{db}log`.`{table}log` ({String.Join(", ", both.Concat(extra))}) SELECT {String.Join(", ", both.Concat(vals))} FROM `{db}`.`{table}` WHERE 1=1 {where}"
                Using cmd As New MySqlCommand(sql, c)
                    cmd.Parameters.AddWithValue("@kind", CInt(kind).ToString())
                    cmd.Parameters.AddWithValue("@user", If(user, ""))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
        Private Shared Function Columns(c As MySqlConnection, db As String, table As String) As List(Of String)
            Dim result As New List(Of String)
            Using cmd As New MySqlCommand("SELECT COLUMN_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @tb ORDER BY ORDINAL_POSITION", c)
                cmd.Parameters.AddWithValue("@db", db)
                cmd.Parameters.AddWithValue("@tb", table)
                Using r = cmd.ExecuteReader()
                    While r.Read() : result.Add(r.GetString(0)) : End While
                End Using
            End Using
            Return result
        End Function
    End Class
End Namespace
