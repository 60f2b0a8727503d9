' Stand-in for the maker's cspModCommon.PsySingleTherapyModel: a psychotherapy session record (table
' psysingletherapy, columns ps_*).
Namespace cspModCommon
    Public Class PsySingleTherapyModel
        Public Property Auto As Double
        Public Property Saup As String = ""
        Public Property Gubun As String = ""
        Public Property Weibgu As String = ""
        Public Property Chart As String = ""
        Public Property Jinchal As String = ""
        Public Property Ymd As String = ""
        Public Property Suname As String = ""
        Public Property Sex As String = ""
        Public Property Age As Integer
        Public Property Program As String = ""
        Public Property Theme As String = ""
        Public Property Content As String = ""
        Public Property Yscode As String = ""
        Public Property Ysmyung As String = ""
        Public Property Username As String = ""
    End Class
End Namespace
