' Stand-in for the maker's cspModCommon.CapModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class CapModel
        Public auto As Long
        Public caauto As Long
        Public no As Integer
        Public chart As String = ""
        Public ymd As String = ""
        Public image As Byte()
    End Class
End Namespace
