' Stand-in for the maker's cspModCommon.clsBaseList: rows of the baselist table (bl_gubun, bl_code, bl_myung, bl_etc1).
Imports MySql.Data.MySqlClient
Namespace cspModCommon

    Public Class clsBaseList
        Private Shared Function Cmd(sql As String, gubun As String, code As String, Optional myung As String = "", Optional etc1 As String = "") As MySqlCommand
            Dim c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
            c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
            Dim m As New MySqlCommand(sql, c)
            m.Parameters.AddWithValue("@g", gubun) : m.Parameters.AddWithValue("@c", code)
            m.Parameters.AddWithValue("@m", myung) : m.Parameters.AddWithValue("@e", etc1)
            Return m
        End Function
        Public Shared Function Exists(gubun As String, code As String) As Boolean
            Using m = Cmd("SELECT COUNT(*) FROM baselist WHERE bl_gubun = @g AND bl_code = @c", gubun, code)
                Try
                    Return CInt(m.ExecuteScalar()) > 0
                Finally
                    m.Connection.Close()
                End Try
            End Using
        End Function
        ''' <summary>The column given (bl_myung, bl_etc1...) of the row.</summary>
        Public Shared Function Seeks(gubun As String, code As String, Optional field As String = "bl_myung") As String
            If Not {"bl_myung", "bl_etc1", "bl_etc2", "bl_code", "bl_gubun"}.Contains(field.ToLower()) Then Throw New ArgumentException(field)
            Using m = Cmd($"SELECT {field} FROM baselist WHERE bl_gubun = @g AND bl_code = @c LIMIT 1", gubun, code)
                Try
                    Return modCommon.ReadString(m.ExecuteScalar())
                Finally
                    m.Connection.Close()
                End Try
            End Using
        End Function
        ''' <summary>Writes the row (replacing one of the same group and code).</summary>
        Public Shared Sub Replace(gubun As String, code As String, Optional myung As String = "", Optional etc1 As String = "")
            Delete(gubun, code)
            Using m = Cmd("INSERT INTO baselist (bl_gubun, bl_code, bl_myung, bl_etc1) VALUES (@g, @c, @m, @e)", gubun, code, myung, etc1)
                m.ExecuteNonQuery() : m.Connection.Close()
            End Using
        End Sub
        Public Shared Sub Delete(gubun As String, code As String)
            Using m = Cmd("DELETE FROM baselist WHERE bl_gubun = @g AND bl_code = @c", gubun, code)
                m.ExecuteNonQuery() : m.Connection.Close()
            End Using
        End Sub
    End Class
End Namespace
