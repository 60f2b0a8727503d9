' Stand-in for the maker's cspModCommon.HCheopDataListModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class HCheopDataListModel
        Public Code As String = ""
        Public Yakje As String = ""
        Public Danwi As String = ""
        Public Cdauto As Long
        Public Volumn As Double
        Public Dup As Integer
    End Class
End Namespace
