' Stand-in for the maker's cspModels.Cs2002.Vs: a vital-sign row (table vs, columns vs_*).
Namespace cspModels.Cs2002
    Public Class Vs
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Long
        Public Property Saup As String = ""
        Public Property Chart As String = ""
        Public Property Ibymd As String = ""
        Public Property Ymd As String = ""
        Public Property Time As String = ""
        Public Property Yuhyung As String = ""
        Public Property Bscode As String = ""
        Public Property Jinchal As String = ""
        Public Property Suname As String = ""
        Public Property Nurse As String = ""
        Public Property Hulap1 As String = ""
        Public Property Hulap2 As String = ""
        Public Property Maekbak As String = ""
        Public Property Cheon As String = ""
        Public Property Hohup As String = ""
        Public Property Weight As String = ""
        Public Property Height As String = ""
        Public Property Bmi As String = ""
        Public Property Intake As String = ""
        Public Property Urine As String = ""
        Public Property Stools As String = ""
        Public Property Fluids As String = ""
        Public Property Blood As String = ""
        Public Property Aspiration As String = ""
        Public Property Drainage As String = ""
        Public Property Vomitus As String = ""
        Public Property Username As String = ""
        Public Property Glucose As String = ""
        Public Property Spo2 As String = ""
        Public Property Etc1 As String = ""
        Public Property Etc3 As String = ""
        Public Property Etc4 As String = ""
        Public Property Dc As String = ""
        Public Property Indate As String = ""
        Public Property Update As String = ""
        Public Property Upuser As String = ""
        Public Property Insign As String = ""
        Public Property Upsign As String = ""
    End Class
End Namespace
