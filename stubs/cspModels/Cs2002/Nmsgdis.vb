' Stand-in for the maker's cspModels.Cs2002.Nmsgdis: a row of nmsgdis (산정특례 and other registrations of a patient).
Namespace cspModels.Cs2002
    Public Class Nmsgdis
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Index As String = ""
        Public Property Symd As String = ""
        Public Property Eymd As String = ""
        Public Property Specialkiho As String = ""
        Public Property Skcode1 As String = ""
    End Class
End Namespace
