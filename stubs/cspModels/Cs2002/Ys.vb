' Stand-in for the maker's cspModels.Cs2002.Ys: a claim code row (table ys, columns ys_*).
Namespace cspModels.Cs2002
    Public Class Ys
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Yscode As String = ""
        Public Property Myung As String = ""
        Public Property Etc2 As String = ""
    End Class
End Namespace
