' Stand-in for the maker's cspModCommon.CodeColorRepository: the codecolor table, colour marks ("R,G,B") of the codes
' of a table, one for everyone (cco_id '') and one a user.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class CodeColorRepository
        ''' <summary>Saves (replaces) the mark; False when it fails.</summary>
        Public Shared Function Save(m As CodeColorModel) As Boolean
            Try
                Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                    c.Open()
                    c.ChangeDatabase(modCommon.WSREC.DBDir)
                    Using cmd As New MySqlCommand("DELETE FROM codecolor WHERE cco_table = @t AND cco_code = @c AND cco_id = @i;
INSERT INTO codecolor (cco_table, cco_code, cco_id, cco_rgb) VALUES (@t, @c, @i, @r)", c)
                        cmd.Parameters.AddWithValue("@t", m.Table)
                        cmd.Parameters.AddWithValue("@c", m.Code)
                        cmd.Parameters.AddWithValue("@i", If(m.Id, ""))
                        cmd.Parameters.AddWithValue("@r", m.Rgb)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                Return True
            Catch ex As MySqlException
                Return False
            End Try
        End Function

        ''' <summary>The colour of code for id (Nothing: everyone's); the empty Color when none.</summary>
        Public Shared Function GetColor(table As String, code As String, Optional id As String = Nothing, Optional mode As Integer = 0) As Color
            Return GetColorSelector(table, code)(code, id)
        End Function

        ''' <summary>Reads the marks of table (of code alone when given) once; the selector gives the user's colour, else everyone's.</summary>
        Public Shared Function GetColorSelector(table As String, Optional code As String = Nothing) As IColorSelector
            Dim marks As New Dictionary(Of String, Color)
            Using r = modCommon.MyReaderP("SELECT cco_code, cco_id, cco_rgb FROM codecolor WHERE cco_table = @p0 AND (@p1 IS NULL OR cco_code = @p1)", table, code)
                While r.Read()
                    Dim p = (r("cco_rgb") & "").Split(","c)
                    If p.Length = 3 Then marks(r("cco_code") & "|" & r("cco_id")) = Color.FromArgb(CInt(Val(p(0))), CInt(Val(p(1))), CInt(Val(p(2))))
                End While
            End Using
            Return Function(c As String, id As String)
                       Dim col As Color
                       If id <> "" AndAlso marks.TryGetValue(c & "|" & id, col) Then Return col
                       If id Is Nothing AndAlso marks.TryGetValue(c & "|", col) Then Return col
                       Return Nothing
                   End Function
        End Function
    End Class
End Namespace
