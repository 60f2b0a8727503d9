' Stand-in for the maker's cspModels.Jinryo.JyReduce: a reduced dose of an order (table jyreduce, columns jyr_*).
Namespace cspModels.Jinryo
    Public Class JyReduce
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Double
        Public Property Ymd As String = ""
        Public Property Ilto As Double
        Public Property Haesu As Double
        Public Property Yongbup As String = ""
        Public Property OIlto As Double
        Public Property OHaesu As Double
        Public Property OYongbup As String = ""
        Public Property JyAuto As Double
        Public Property JrAuto As Double
        Public Property User As String = ""
        Public Property [Date] As String = ""
    End Class
End Namespace
