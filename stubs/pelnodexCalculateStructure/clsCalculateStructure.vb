' Stand-in for the maker's pelnodexCalculateStructure.clsCalculateStructure, the twin of
' cspCalculateStructure.clsCalculateStructure: it inherits it, so its records are the very same types.
Namespace pelnodexCalculateStructure
    Public Class clsCalculateStructure
        Inherits cspCalculateStructure.clsCalculateStructure
    End Class
End Namespace
