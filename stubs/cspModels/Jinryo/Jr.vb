' Stand-in for the maker's cspModels.Jinryo.Jr: a treatment record row (table jr, columns jr_*).
Namespace cspModels.Jinryo
    Public Class Jr
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Double
        Public Property Saup As String = ""
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Suname As String = ""
        Public Property Weibgu As String = ""
        Public Property Yuhyung As String = ""
        Public Property Jinchal As String = ""
        Public Property Etc3 As String = ""
        Public Property Etc4 As String = ""
    End Class
End Namespace
