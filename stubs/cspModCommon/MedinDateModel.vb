' Stand-in for the maker's cspModCommon.MedinDateModel: a 재원기간 (stay period) row of the medindate table.
Namespace cspModCommon
    Public Class MedinDateModel
        Inherits ModelBase
        Public Property Ymd As String = ""
        Public Property Eymd As String = ""
        Public Property Sungilyun As String = ""
        Public Property Sungtoyeo As String = ""
        Public Property Chongto As Double
        Public Sub New()
        End Sub
        Public Sub New(row As Object)
            SetProperties(row)
        End Sub
    End Class
End Namespace
