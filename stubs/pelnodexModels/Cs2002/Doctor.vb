' Stand-in for the maker's pelnodexModels.Cs2002.Doctor: a row of the doctor table (columns doctor_*).
Namespace pelnodexModels.Cs2002
    Public Class Doctor
        Shared Sub New()
            cspModels.ColumnMap.Use()
        End Sub

        Public Property Code As String = ""
        Public Property Myung As String = ""
    End Class
End Namespace
