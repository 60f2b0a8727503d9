' Stand-in for the maker's cspModels.Cs2002.Consult: a consultation row (table consult, columns con_*).
Namespace cspModels.Cs2002
    Public Class Consult
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Chart As String = ""
        Public Property Ibymd As String = ""
        Public Property Fromyuhyung As String = ""
        Public Property Fromjinchal As String = ""
        Public Property Weibgu As String = ""
        Public Property Gubun As String = ""
        Public Property ConConsult As String = ""
        Public Property Saup As String = ""
        Public Property Ymd As String = ""
    End Class
End Namespace
