' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.jnRecord: the prescription screen's note
' record, passed along and cleared; the callers read no field of it.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure jnRecord
            Public Sub Initialize()
            End Sub
        End Structure
    End Class
End Namespace
