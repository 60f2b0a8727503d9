' Stand-in for the maker's cspModCommon.modCommon module: the shared database helpers and the
' settings record that the host fills. It runs the given SQL on MariaDB through MySql.Data.
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Public Module modCommon
        ''' <summary>The host's connection; its ConnectionString names the server, the helpers open their own.</summary>
        Public DbConnection As MySqlConnection
        ''' <summary>The settings record; DBDir names the shared database.</summary>
        Public WSREC As cspVarSetup.clsVarSetup.WsRecord

        Private Function Open(conn As MySqlConnection, db As String) As MySqlConnection
            Dim c As New MySqlConnection(conn.ConnectionString)
            c.Open()
            If db <> "" Then c.ChangeDatabase(db)
            Return c
        End Function

        Public Function My_SELECT(conn As MySqlConnection, sql As String, db As String) As DataTable
            Using c = Open(conn, db), da As New MySqlDataAdapter(sql, c)
                Dim dt As New DataTable
                da.Fill(dt)
                Return dt
            End Using
        End Function

        Public Sub My_EXECUTE(conn As MySqlConnection, sql As String, db As String, Optional ByRef newId As Long = 0)
            Using c = Open(conn, db), cmd As New MySqlCommand(sql, c)
                cmd.ExecuteNonQuery()
                newId = cmd.LastInsertedId
            End Using
        End Sub

        ''' <summary>A reader on its own connection, closed with the reader.</summary>
        Public Function MyReader(conn As MySqlConnection, sql As String, db As String) As MySqlDataReader
            Dim c = Open(conn, db)
            Using cmd As New MySqlCommand(sql, c)
                Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
            End Using
        End Function
    End Module
End Namespace
