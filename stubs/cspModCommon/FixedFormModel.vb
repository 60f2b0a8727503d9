' Stand-in for the maker's cspModCommon.FixedFormModel: a filled fixed form (정형 서식) with its score.
Namespace cspModCommon
    Public Class FixedFormModel
        Inherits ModelBase
        Public Property Auto As Long
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Score As String = ""
        Public Property Gubun As String = ""
    End Class
End Namespace
