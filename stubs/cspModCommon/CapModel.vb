' Stand-in for the maker's cspModCommon.CapModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class CapModel
        Public chart As String = ""
        Public ymd As String = ""
        Public image As Byte()
    End Class
End Namespace
