' Stand-in for the maker's cspVarSetup.clsVarSetup.SuRec: named as the record type when a setting of WSREC is read
' by its field name (CsReflection.GetStructValue(Of SuRec)(WSREC, "KichoGum1")); the value comes from WSREC itself.
Namespace cspVarSetup
    Partial Public Class clsVarSetup
        Public Structure SuRec
            Public KichoGum0 As String
            Public KichoGum1 As String
            Public KichoGum2 As String
            Public KichoGum3 As String
            Public KichoGum4 As String
            Public KichoGum5 As String
            Public KichoGum6 As String
            Public KichoGum7 As String
            Public KichoGum8 As String
            Public KichoGum9 As String
        End Structure
    End Class
End Namespace
