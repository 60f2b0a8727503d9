' Stand-in for the maker's cspModCommon.ChunaHiraHospInfoData: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class ChunaHiraHospInfoData
        Public Ymd As String = ""
        Public YCode As String = ""
        ''' <summary>The number of treatments of the patient in the year.</summary>
        Public TotalCount As Integer
    End Class
End Namespace
