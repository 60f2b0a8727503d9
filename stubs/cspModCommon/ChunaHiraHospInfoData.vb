' Stand-in for the maker's cspModCommon.ChunaHiraHospInfoData: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class ChunaHiraHospInfoData
        Public Ymd As String = ""
        Public YCode As String = ""
    End Class
End Namespace
