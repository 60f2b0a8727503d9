Imports MySql.Data.MySqlClient
Imports cspModCommon

''' <summary>Points the library at the test database that test.sh loaded, as the host does.</summary>
Public Module Db
    Public Sub Connect()
        Dim cs As New MySqlConnectionStringBuilder With {
            .Server = "127.0.0.1", .Port = CUInt(Val(If(Environment.GetEnvironmentVariable("DB_PORT"), "3306"))),
            .UserID = If(Environment.GetEnvironmentVariable("DB_USER"), "compublic"), .Password = "",
            .Database = If(Environment.GetEnvironmentVariable("DB_NAME"), "compublic_test"),
            .CharacterSet = "utf8mb4", .AllowUserVariables = True, .ConvertZeroDateTime = True}
        DbConnection = New MySqlConnection(cs.ConnectionString)
        WSREC.DBDir = cs.Database
        WSREC.JinryoDir = cs.Database
        WSREC.MisDir = cs.Database
    End Sub

    ''' <summary>Runs SQL that sets up a test's own rows.</summary>
    Public Sub Exec(sql As String)
        Connect()
        My_EXECUTE(DbConnection, sql, WSREC.DBDir)
    End Sub
End Module
