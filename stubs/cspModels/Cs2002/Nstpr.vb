' Stand-in for the maker's cspModels.Cs2002.Nstpr: a day's row of the TPR sheet (table nstpr, columns ntpr_*).
Namespace cspModels.Cs2002
    Public Class Nstpr
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Long
    End Class
End Namespace
