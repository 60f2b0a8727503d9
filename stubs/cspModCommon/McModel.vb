' Stand-in for the maker's cspModCommon.McModel: a row of the bundle table mc (hmc for 한방).
Namespace cspModCommon
    Public Class McModel
        Inherits ModelBase
        Public Property code As String = ""
        Public Property myung As String = ""
        Public Property hmcode As String = ""
        Public Property etc5 As String = ""
    End Class
End Namespace
