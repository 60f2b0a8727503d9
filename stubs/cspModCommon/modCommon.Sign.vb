' Stand-in for the maker's cspModCommon.modCommon module (signature part): a user's signature image.
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The signature image (hex text) of the user whose ID is given, from the member table; "" when none.</summary>
        Public Function SignStringByID(id As Object) As String
            If Trim(id & "") = "" Then Return ""
            Using c = Open(DbConnection, WSREC.DBDir), cmd As New MySqlCommand("SELECT user_sign FROM member WHERE user_id = @id", c)
                cmd.Parameters.AddWithValue("@id", Trim(id & ""))
                Return Trim(cmd.ExecuteScalar() & "")
            End Using
        End Function
    End Module
End Namespace
