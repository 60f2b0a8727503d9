' Stand-in for the maker's cspModCommon.cls열람, the chart-viewing (열람) restriction of a user. No restriction is
' kept here: every user may see every date of the chart, so the filter adds nothing.
Namespace cspModCommon
    Public Class cls열람
        ''' <summary>The SQL condition (" AND ...") that limits the date column to what the user may see.</summary>
        Public Shared Function MakeQuery(dateColumn As String, user As Object, chart As String, weibgu As String) As String
            Return ""
        End Function
        ''' <summary>Asks for viewing rights on a chart; granted at once here.</summary>
        Public Shared Function Request(user As Object, chart As String) As Boolean
            Return True
        End Function
    End Class
End Namespace
