' Stand-in for the maker's cspModCommon.SdModel: a row of the sd (수납 대기) table.
Namespace cspModCommon
    Public Class SdModel
        Inherits ModelBase
        Public Property saup As String = ""
        Public Property weibgu As String = ""
        Public Property chart As String = ""
        Public Property yuhyung As String = ""
        Public Property jinchal As String = ""
        Public Property ymd As String = ""
        Public Property time As String = ""
        Public Property sunapchk As String = ""
        Public Property sunapkumak As Double
        Public Property boninkumak As Double
        Public Property chongkumak As Double
        Public Property chungkumak As Double
        Public Property bigupkumak As Double
        Public Property username As String = ""
        Public Property suname As String = ""
        Public Property kwamok As String = ""
        Public Property duty As String = ""
        Public Property etc1 As String = ""
        Public Property etc2 As String = ""
        Public Property etc3 As String = ""
        Public Property etc4 As String = ""
        Public Property etc5 As String = ""
        Public Property etc6 As String = ""
        Public Property etc7 As String = ""
        Public Property etc8 As String = ""
    End Class
End Namespace
