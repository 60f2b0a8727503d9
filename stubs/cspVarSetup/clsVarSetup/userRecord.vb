' Stand-in for the maker's cspVarSetup.clsVarSetup.userRecord: the signed-in user (ID, name, department, rights
' "1" = allowed, certificate state).
Namespace cspVarSetup
    Partial Public Class clsVarSetup
        Public Structure userRecord
            Public ID As String
            Public Name As String
            Public Part As String
            Public Bu As String
            Public Jinchal As String
            Public aSelect As String
            Public aInsert As String
            Public aUpdate As String
            Public aDelete As String
            Public aPrint As String
            Public ReadingAuth As String
            Public certYes As Boolean
            Public certIndex As Integer
        End Structure
    End Class
End Namespace
