' Stand-in for the maker's cspModCommon.McModel: a row of the order-code table mc (hmc for 한방).
Namespace cspModCommon
    Public Class McModel
        Public code As String = "", hmcode As String = "", myung As String = "", etc5 As String = ""
    End Class
End Namespace
