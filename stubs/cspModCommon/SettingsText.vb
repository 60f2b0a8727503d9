' Stand-in for the maker's cspModCommon.SettingsText: named text settings: the baselist row bl_gubun = 'Settings', bl_code = the setting's name; its value is bl_myung ("" when no row).
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class SettingsText
        Public Shared ReadOnly Property 양방진료실_개인정신치료경과기록문구 As String
            Get
                Return Read(NameOf(양방진료실_개인정신치료경과기록문구))
            End Get
        End Property
        Public Shared Property 한방진료실_부항술코드 As String
            Get
                Return Read(NameOf(한방진료실_부항술코드))
            End Get
            Set(value As String)
                Write(NameOf(한방진료실_부항술코드), value)
            End Set
        End Property
        ''' <summary>bl_myung of the baselist row of group Settings named name.</summary>
        Friend Shared Function Read(name As String) As String
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open()
                c.ChangeDatabase(modCommon.WSREC.DBDir)
                Using cmd As New MySqlCommand("SELECT bl_myung FROM baselist WHERE bl_gubun = 'Settings' AND bl_code = @code LIMIT 1", c)
                    cmd.Parameters.AddWithValue("@code", name)
                    Return Trim(modCommon.ReadString(cmd.ExecuteScalar()))
                End Using
            End Using
        End Function
        ''' <summary>Stores value as the setting name (its baselist row replaced).</summary>
        Friend Shared Sub Write(name As String, value As String)
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open()
                c.ChangeDatabase(modCommon.WSREC.DBDir)
                Using cmd As New MySqlCommand("DELETE FROM baselist WHERE bl_gubun = 'Settings' AND bl_code = @code;
INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('Settings', @code, @value)", c)
                    cmd.Parameters.AddWithValue("@code", name)
                    cmd.Parameters.AddWithValue("@value", value)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class
End Namespace
