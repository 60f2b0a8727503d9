' Stand-in for the maker's cspModCommon.HCheopDataListData: reads the herb lines of a herbal prescription (hcheopdatalist).
Namespace cspModCommon
    Public Class HCheopDataListData
        Public Shared Function GetList(fields As String, where As String) As List(Of HCheopDataListModel)
            Return DataRows.Load(Of HCheopDataListModel)("hcheopdatalist", fields, where)
        End Function
    End Class
End Namespace
