' Stand-in for the maker's cspModCommon.WjModel: a patient row of wj, the columns its callers read.
Namespace cspModCommon
    Public Class WjModel
        Public chart As String = ""
        Public suname As String = ""
        Public birthday As String = ""
        Public tel As String = ""
        Public hptel As String = ""
        Public etc24 As String = ""
    End Class
End Namespace
