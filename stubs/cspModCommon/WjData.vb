' Stand-in for the maker's cspModCommon.WjData: reads the patient table wj (shared database) and logs its rows.
Namespace cspModCommon
    Public Class WjData
        ''' <summary>The rows of wj matching where (text after WHERE 1=1); conn and plain are not needed here.</summary>
        Public Shared Function GetList(conn As Object, fields As String, where As String, Optional plain As Boolean = False) As List(Of WjModel)
            Return DataRows.Load(Of WjModel)("wj", fields, where)
        End Function
        ''' <summary>The patient of a chart number (an empty model when none); where narrows it further.</summary>
        Public Shared Function GetModel(chart As String, fields As String, Optional where As String = Nothing, Optional plain As Boolean = False) As WjModel
            Return If(DataRows.Load(Of WjModel)("wj", fields, "AND wj_chart = @chart " & where, param:=New With {chart}).FirstOrDefault(), New WjModel)
        End Function
        ''' <summary>Keeps a copy of the wj rows matching where in the log table (wjlog of the log database).</summary>
        Public Shared Sub SaveLog(kind As SaveLogKind, user As String, program As String, where As String)
            CsLog.Save(modCommon.WSREC.DBDir, "wj", kind, user, where)
        End Sub
    End Class
End Namespace
