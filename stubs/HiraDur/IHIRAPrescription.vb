' Stand-in for HiraDur.IHIRAPrescription, a prescription sent to the DUR checking service. The DUR service is an outside
' server and is not reached here; the screens only pass this through, no member is called on it.
Namespace HiraDur
    Public Interface IHIRAPrescription
    End Interface
End Namespace
