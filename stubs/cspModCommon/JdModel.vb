' Stand-in for the maker's cspModCommon.JdModel: one row of the registration queue (jd), the columns its callers read.
Namespace cspModCommon
    Public Class JdModel
        Inherits ModelBase
        Public saup As String = ""
        Public ymd As String = ""
        Public time As String = ""
        Public chart As String = ""
        Public yuhyung As String = ""
        Public jinchal As String = ""
        Public etc6 As String = ""
        Public etc9 As String = ""
        Public etc14 As String = ""
        Public etc15 As String = ""
        Public etc20 As String = ""
    End Class
End Namespace
