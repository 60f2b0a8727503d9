' Stand-in for the maker's cspModCommon.WjData: reads a patient (wj) by chart number.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class WjData
        ''' <summary>The patient of chart (an empty model when none); where is more text after the chart condition.</summary>
        Public Shared Function GetModel(chart As String, fields As String, where As String, Optional hidden As Boolean = False) As WjModel
            Dim m As New WjModel
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                Using cmd As New MySqlCommand($"SELECT {fields} FROM wj WHERE wj_chart = @chart {where} LIMIT 1", c)
                    cmd.Parameters.AddWithValue("@chart", If(chart, ""))
                    Using r = cmd.ExecuteReader()
                        If r.Read() Then ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
                    End Using
                End Using
            End Using
            Return m
        End Function
    End Class
End Namespace
