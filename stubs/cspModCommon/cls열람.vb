' Stand-in for the maker's cspModCommon.cls열람: chart viewing requests (열람요청). When the setting 열람.사용 (baselist)
' is on, a user sees a patient's dated records only after a request of theirs for that chart was granted
' (yeolram table, yr_ok = '1'); with the setting off nothing is restricted.
Imports Dapper

Namespace cspModCommon
    Public Class cls열람
        Private Shared Function Restricted() As Boolean
            Dim v = modCommon.BaseListValue("열람", "사용").ToUpper()
            Return v = "1" OrElse v = "Y" OrElse v = "TRUE"
        End Function

        ''' <summary>The condition (" AND ...") to add to a query of dated rows (ymdField) of the chart for the user.</summary>
        Public Shared Function MakeQuery(ymdField As String, user As cspVarSetup.clsVarSetup.userRecord, chart As String, weibgu As String) As String
            If modCommon.DbConnection Is Nothing OrElse Not Restricted() Then Return ""
            Using c As New MySql.Data.MySqlClient.MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open()
                c.ChangeDatabase(modCommon.WSREC.DBDir)
                Dim granted = c.ExecuteScalar(Of Integer)("SELECT COUNT(*) FROM yeolram WHERE yr_user = @user AND yr_chart = @chart AND yr_ok = '1'", New With {.user = user.ID, .chart = chart})
                Return If(granted > 0, "", $" AND {ymdField} IS NULL AND 1 = 0 ")
            End Using
        End Function

        ''' <summary>Files the user's request to view the chart.</summary>
        Public Shared Sub Request(user As cspVarSetup.clsVarSetup.userRecord, chart As String)
            If modCommon.DbConnection Is Nothing Then Return
            Using c As New MySql.Data.MySqlClient.MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open()
                c.ChangeDatabase(modCommon.WSREC.DBDir)
                c.Execute("INSERT INTO yeolram (yr_user, yr_chart, yr_time, yr_ok) VALUES (@user, @chart, NOW(), '0')", New With {.user = user.ID, .chart = chart})
            End Using
            modCommon.Msg("열람 요청을 등록했습니다.", MessageBoxButtons.OK, 1, "열람요청")
        End Sub
    End Class
End Namespace
