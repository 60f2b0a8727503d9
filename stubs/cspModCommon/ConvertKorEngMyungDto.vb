' Stand-in for the maker's cspModCommon.ConvertKorEngMyungDto: what SkData.ConvertKorEngMyung is asked.
Namespace cspModCommon
    Public Class ConvertKorEngMyungDto
        Public Property Code As String
        Public Property Ymd As String
        Public Property Myung As String
        Public Property Hanbang As Boolean
    End Class
End Namespace
