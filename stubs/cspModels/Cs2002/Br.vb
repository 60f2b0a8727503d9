' Stand-in for the maker's cspModels.Cs2002.Br: a row of the code table read as code and name (columns br_*).
Namespace cspModels.Cs2002
    Public Class Br
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Code As String = ""
        Public Property Myung As String = ""
    End Class
End Namespace
