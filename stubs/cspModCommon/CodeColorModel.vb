' Stand-in for the maker's cspModCommon.CodeColorModel: a colour mark of a code of a table, for one user or all (Id Nothing).
Namespace cspModCommon
    Public Class CodeColorModel
        Public Property Code As String
        Public Property Table As String
        Public Property Rgb As String
        Public Property Id As String
    End Class
End Namespace
