' Stand-in for the maker's cspModCommon.OnDutyModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class OnDutyModel
        Public Ymd As String = ""
        Public Name As String = ""
        Public Id As String = ""
        Public Time As String = ""
        Public Auto As Long
        Public Eymd As String = ""
        Public Etime As String = ""
        Public Tki As String = ""
        Public Ingye As String = ""
    End Class
End Namespace
