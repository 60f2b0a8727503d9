' Stand-in for the maker's cspModCommon.SkNamesModel: a row of sknames (the names a diagnosis code has from a date on).
Namespace cspModCommon
    Public Class SkNamesModel
        Inherits ModelBase
        Public Property code As String = ""
        Public Property ymd As String = ""
        Public Property kormyung As String = ""
        Public Property engmyung As String = ""
    End Class
End Namespace
