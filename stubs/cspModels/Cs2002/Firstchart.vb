' Stand-in for the maker's cspModels.Cs2002.Firstchart: a first-visit chart row (table firstchart, columns fc_*), also the parameters of its save.
Namespace cspModels.Cs2002
    Public Class Firstchart
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Double
        Public Property Saup As String = ""
        Public Property Chart As String = ""
        Public Property Suname As String = ""
        Public Property Weibgu As String = ""
        Public Property Yuhyung As String = ""
        Public Property Fymd As String = ""
        Public Property Time As String = ""
        Public Property Jinchal As String = ""
        Public Property Sex As String = ""
        Public Property Age As String = ""
        Public Property Cc As String = ""
        Public Property Pi As String = ""
        Public Property Phx As String = ""
        Public Property Shx As String = ""
        Public Property Fhx As String = ""
        Public Property Ros As String = ""
        Public Property Plan As String = ""
        Public Property Se As String = ""
        Public Property Lab As String = ""
        Public Property Diag As String = ""
        Public Property Ccrtf As String = ""
        Public Property Pirtf As String = ""
        Public Property Phxrtf As String = ""
        Public Property Shxrtf As String = ""
        Public Property Fhxrtf As String = ""
        Public Property Rosrtf As String = ""
        Public Property Planrtf As String = ""
        Public Property Sertf As String = ""
        Public Property Labrtf As String = ""
        Public Property Diagrtf As String = ""
        Public Property Inuser As String = ""
        Public Property Indate As String = ""
        Public Property Insign As String = ""
        Public Property Etc1 As String = ""
        Public Property Etc2 As String = ""
        Public Property Etc3 As String = ""
        Public Property Etc4 As String = ""
        Public Property Etc5 As String = ""
    End Class
End Namespace
