' Stand-in for the maker's cspModels.Cs2002.Baselist: a row of the settings list read as code and name (columns bl_*).
Namespace cspModels.Cs2002
    Public Class Baselist
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Code As String = ""
        Public Property Myung As String = ""
    End Class
End Namespace
