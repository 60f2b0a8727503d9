' Stand-in for the maker's cspModCommon.OptometryModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class OptometryModel
        Public chart As String = ""
        Public yuhyung As String = ""
        Public jinchal As String = ""
        Public inDate As String = ""
        Public auto As String = ""
        Public saup As String = ""
        Public bo As String = ""
        Public suname As String = ""
        Public weibgu As String = ""
        Public kind As String = ""
        Public state As String = ""
        Public add As String = ""
    End Class
End Namespace
