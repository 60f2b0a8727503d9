' Stand-in for the maker's cspModCommon.KtModel: a row of the class table kt (code, name).
Namespace cspModCommon
    Public Class KtModel
        Inherits ModelBase
        Public Property code As String = ""
        Public Property myung As String = ""
        Public Sub New()
        End Sub
        Public Sub New(r As DataRow)
            SetProperties(r)
        End Sub
    End Class
End Namespace
