' Stand-in for HiraDur.IHIRAResultSet, the answer of the DUR checking service. The DUR service is an outside
' server and is not reached here; the screens only pass this through, no member is called on it.
Namespace HiraDur
    Public Interface IHIRAResultSet
    End Interface
End Namespace
