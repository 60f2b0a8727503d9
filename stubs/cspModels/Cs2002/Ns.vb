' Stand-in for the maker's cspModels.Cs2002.Ns: a nursing record row (table ns, columns ns_*).
Namespace cspModels.Cs2002
    Public Class Ns
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Double
        Public Property Saup As String = ""
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Time As String = ""
        Public Property Neyong1 As String = ""
        Public Property Neyong2 As String = ""
        Public Property Nurse As String = ""
        Public Property Username As String = ""
        Public Property Shift As String = ""
        Public Property Indate As String = ""
        Public Property Ntpsauto As Double
        Public Property Dc As String = ""
        Public Property Etc2 As String = ""
        Public Property Etc3 As String = ""
        Public Property Etc4 As String = ""
        Public Property Etc10 As String = ""
    End Class
End Namespace
