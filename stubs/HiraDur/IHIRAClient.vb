' Stand-in for HiraDur.IHIRAClient, the connection to the DUR (drug utilisation review) checking service. The DUR service is an outside
' server and is not reached here; the screens only pass this through, no member is called on it.
Namespace HiraDur
    Public Interface IHIRAClient
    End Interface
End Namespace
