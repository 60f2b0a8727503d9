' Stand-in for the maker's cspModCommon.StayOverListModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class StayOverListModel
        Public index As String = ""
        Public chart As String = ""
        Public symd As String = ""
        Public stime As String = ""
        Public eymd As String = ""
        Public etime As String = ""
    End Class
End Namespace
