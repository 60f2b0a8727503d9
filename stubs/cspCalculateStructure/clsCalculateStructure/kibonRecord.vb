' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.kibonRecord: the prescription screen's base
' record, passed along and cleared; the callers read no field of it.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure kibonRecord
            Public Sub Initialize()
            End Sub
        End Structure
    End Class
End Namespace
