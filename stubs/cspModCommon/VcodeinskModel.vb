' Stand-in for the maker's cspModCommon.VcodeinskModel: a row of vcodeinsk (the special codes a diagnosis takes).
Namespace cspModCommon
    Public Class VcodeinskModel
        Inherits ModelBase
        Public Property skcode As String = ""
        Public Property vcode As String = ""
        Public Property vmyung As String = ""
        Public Property skmyung As String = ""
        Public Property gubun As String = ""
    End Class
End Namespace
