' Stand-in for the maker's cspModCommon.modCommon module: the shared database helpers and the
' settings record that the host fills. It runs the given SQL on MariaDB through MySql.Data
' (parameter objects and column-to-property mapping through Dapper).
Imports Dapper
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The host's connection; its ConnectionString names the server, the helpers open their own.</summary>
        Public DbConnection As MySqlConnection
        ''' <summary>The settings record; DBDir names the shared database.</summary>
        Public WSREC As cspVarSetup.clsVarSetup.WsRecord

        Private Function Open(conn As MySqlConnection, db As String) As MySqlConnection
            Dim c As New MySqlConnection(conn.ConnectionString)
            c.Open()
            db = SiteDb(db)
            If db <> "" Then c.ChangeDatabase(db)
            Return c
        End Function

        ''' <summary>The files name the shared database (WSREC.DBDir) by its site name cs2002, and its log database
        ''' (WSREC.DBDir &amp; "log") cs2002log.</summary>
        Private Function SiteDb(db As String) As String
            If db = "cs2002" Then Return WSREC.DBDir
            If db = "cs2002log" Then Return WSREC.DBDir & "log"
            Return db
        End Function

        Public Function My_SELECT(conn As MySqlConnection, sql As String, Optional db As String = "") As DataTable
            Using c = Open(conn, db), da As New MySqlDataAdapter(sql, c)
                Dim dt As New DataTable
                da.Fill(dt)
                Return dt
            End Using
        End Function

        Public Sub My_EXECUTE(conn As MySqlConnection, sql As String, Optional db As String = "", Optional ByRef newId As Long = 0)
            Using c = Open(conn, db), cmd As New MySqlCommand(sql, c)
                cmd.ExecuteNonQuery()
                newId = cmd.LastInsertedId
            End Using
        End Sub

        ''' <summary>A reader on its own connection, closed with the reader.</summary>
        Public Function MyReader(conn As MySqlConnection, sql As String, Optional db As String = "") As MySqlDataReader
            Dim c = Open(conn, db)
            Using cmd As New MySqlCommand(sql, c)
                Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
            End Using
        End Function

        ''' <summary>The older spelling of MyReader.</summary>
        Public Function My_Reader(conn As MySqlConnection, sql As String, Optional db As String = "") As MySqlDataReader
            Return MyReader(conn, sql, db)
        End Function

        ''' <summary>Runs a query and maps each row's columns to T's properties/fields by name.</summary>
        Public Function DpQuery(Of T)(conn As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As IEnumerable(Of T)
            cspModels.ColumnMap.Use()
            Using c = Open(conn, db)
                Return c.Query(Of T)(sql, param).ToList()
            End Using
        End Function

        Public Function DpQueryFirst(Of T)(conn As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As T
            cspModels.ColumnMap.Use()
            Using c = Open(conn, db)
                Return c.QueryFirstOrDefault(Of T)(sql, param)
            End Using
        End Function

        Public Function DpExecute(conn As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As Integer
            Using c = Open(conn, db)
                Return c.Execute(sql, UnicodeRtfParam(param))
            End Using
        End Function

        ''' <summary>The parameters with the rich texts among them (a plain RichTextBox's Rtf, e.g. a first chart's Sertf)
        ''' written through UnicodeRtf with the text of their plain partner (Se).</summary>
        Private Function UnicodeRtfParam(param As Object) As Object
            If param Is Nothing OrElse TypeOf param Is IEnumerable OrElse TypeOf param Is SqlMapper.IDynamicParameters Then Return param
            Dim rtf = (From x In param.GetType().GetProperties()
                       Where x.PropertyType Is GetType(String) AndAlso x.Name.Length > 3 AndAlso x.Name.EndsWith("rtf", StringComparison.OrdinalIgnoreCase)
                       Let value = CStr(x.GetValue(param)), plain = param.GetType().GetProperty(x.Name.Remove(x.Name.Length - 3))?.GetValue(param)
                       Let unicode = UnicodeRtf(value, TryCast(plain, String))
                       Where value <> unicode
                       Select x.Name, unicode).ToList()
            If rtf.Count = 0 Then Return param
            Dim p As New DynamicParameters(param) With {.RemoveUnused = True}
            rtf.ForEach(Sub(x) p.Add(x.Name, x.unicode))
            Return p
        End Function

        ''' <summary>Runs a unit of work; True when it ends without an error (the error is shown).</summary>
        Public Function Transaction(conn As MySqlConnection, work As Func(Of Boolean)) As Boolean
            Try
                Return work()
            Catch ex As Exception
                Msg(ex.Message, MessageBoxButtons.OK, 2, "")
                Return False
            End Try
        End Function

        Public Function Transaction(conn As MySqlConnection, work As Action) As Boolean
            Return Transaction(conn, Function()
                                         work()
                                         Return True
                                     End Function)
        End Function

        ''' <summary>The same, for work that the caller asks to run as one unit (inUnit).</summary>
        Public Function Transaction(conn As MySqlConnection, work As Action, inUnit As Boolean) As Boolean
            Return Transaction(conn, work)
        End Function

        ''' <summary>Runs a unit of work and returns its result (the default of T after an error, which is shown).</summary>
        Public Function Transaction(Of T)(conn As MySqlConnection, work As Func(Of T)) As T
            Try
                Return work()
            Catch ex As Exception
                Msg(ex.Message, MessageBoxButtons.OK, 2, "")
                Return Nothing
            End Try
        End Function

        ''' <summary>The column names of a table, comma-separated in their order (for INSERT ... SELECT copies into log tables).</summary>
        Public Function GetFieldStr_FromTable(db As String, table As String) As String
            Return String.Join(", ", DpQuery(Of String)(DbConnection, "SELECT COLUMN_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @table ORDER BY ORDINAL_POSITION",
                                                        New With {db, table}))
        End Function

        Public Function TableExist(conn As MySqlConnection, template As String, db As String, table As String, Optional create As Boolean = False) As Boolean
            db = SiteDb(db)
            Using c = Open(conn, ""), cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @tb", c)
                cmd.Parameters.AddWithValue("@db", db)
                cmd.Parameters.AddWithValue("@tb", table)
                If CInt(cmd.ExecuteScalar()) > 0 Then Return True
            End Using
            If create Then TableCreate(conn, template, db, table)
            Return create
        End Function

        ''' <summary>Creates table in db when missing, shaped like the template table (the table's own name when the template is empty)
        ''' found in db or in the shared database.</summary>
        Public Sub TableCreate(conn As MySqlConnection, template As String, db As String, table As String)
            db = SiteDb(db)
            If template = "" Then template = table
            If TableExist(conn, "", db, table) Then TableManagement.Instance.Add(db, table) : Return
            Dim src As String = Nothing
            ' A kind of database given in its place ("support", "jinryo") names no table: a monthly table (ch202401)
            ' is then shaped like the table of its name less the month (ch).
            For Each tp In {template, table.TrimEnd("0123456789".ToCharArray())}
                For Each d In {db, WSREC.DBDir}
                    If d <> "" AndAlso Not (d = db AndAlso tp = table) AndAlso TableExist(conn, "", d, tp) Then src = d : template = tp : Exit For
                Next
                If src IsNot Nothing Then Exit For
            Next
            If src Is Nothing Then Throw New InvalidOperationException($"No table {template} to create {db}.{table} from.")
            My_EXECUTE(conn, $"CREATE TABLE IF NOT EXISTS `{db}`.`{table}` LIKE `{src}`.`{template}`", "")
            TableManagement.Instance.Add(db, table)
        End Sub

        ''' <summary>Creates each table of the list (CreateTableRecord: TableName in Database) when missing.</summary>
        Public Sub TableCreate(conn As MySqlConnection, list As IEnumerable)
            For Each r As Object In list
                TableCreate(conn, "", r.Database, r.TableName)
            Next
        End Sub
    End Module
End Namespace
