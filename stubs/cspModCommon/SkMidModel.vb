' Stand-in for the maker's cspModCommon.SkMidModel: a row of skmid, the chapters (항) and sections (목) of the diagnosis codes.
Namespace cspModCommon
    Public Class SkMidModel
        Inherits ModelBase
        Public Property hcode As String = ""
        Public Property mcode As String = ""
        Public Property kormyung As String = ""
        Public Property engmyung As String = ""
        Public Property sskcode As String = ""
        Public Property eskcode As String = ""
    End Class
End Namespace
