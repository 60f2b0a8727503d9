' Stand-in for the maker's cspModCommon.CaModel: a row of the ca (chart image) table.
Namespace cspModCommon
    Public Class CaModel
        Inherits ModelBase
        Public Property Auto As Long
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Gubun As String = ""
        Public Property Etc As String = ""
    End Class
End Namespace
