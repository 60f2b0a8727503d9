' Stand-in for the maker's cspModCommon.SkModel: a row of a diagnosis table (sk, hsk, ...).
Namespace cspModCommon
    Public Class SkModel
        Inherits ModelBase
        Public Property code As String = ""
        Public Property ymd As String = ""
        Public Property kormyung As String = ""
        Public Property engmyung As String = ""
        Public Property chcode As String = ""
        Public Property kwamok As String = ""
    End Class
End Namespace
