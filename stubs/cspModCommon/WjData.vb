' Stand-in for the maker's cspModCommon.WjData: reads a patient (wj) row into a WjModel.
Imports Dapper
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class WjData
        ''' <summary>The fields given of the patient chart (an empty model when none); conn is the caller's
        ''' connection (Nothing: the host's); decrypt asks for plain resident numbers, none of which these fields hold.</summary>
        Public Shared Function GetModel(chart As String, fields As String, Optional conn As MySqlConnection = Nothing, Optional decrypt As Boolean = False) As WjModel
            Dim m As New WjModel
            Using c As New MySqlConnection(If(conn, modCommon.DbConnection).ConnectionString)
                c.Open()
                c.ChangeDatabase(modCommon.WSREC.DBDir)
                Using r = c.ExecuteReader($"SELECT {fields} FROM wj WHERE wj_chart = @chart LIMIT 1", New With {chart})
                    If r.Read() Then m.SetProperties(r)
                End Using
            End Using
            Return m
        End Function
    End Class
End Namespace
