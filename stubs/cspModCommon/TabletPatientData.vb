' Stand-in for the maker's cspModCommon.TabletPatientData and TabletPatientModel: the tablet charting records of a
' patient (table tp: tp_auto, tp_chart, tp_ymd, tp_kind "0" first visit / else progress).
Namespace cspModCommon
    Public Class TabletPatientModel
        Public Property Auto As Long
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Kind As String = ""
    End Class
    Public Class TabletPatientData
        ''' <summary>SELECT fields FROM tp WHERE 1=1 where, each row as a TabletPatientModel.</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of TabletPatientModel)
            Return DataRows.Load(Of TabletPatientModel)("tp", fields, where)
        End Function
    End Class
End Namespace
