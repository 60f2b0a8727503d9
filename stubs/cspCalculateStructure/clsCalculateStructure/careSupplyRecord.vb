' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.careSupplyRecord: the care-supply record that
' frmsprSunap carries for its host (no member of it is read or written).
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Class careSupplyRecord
        End Class
    End Class
End Namespace
