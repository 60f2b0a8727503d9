' Stand-in for the maker's pelnodexModCommon.clsHerbsCarStructure: the twin of cspModCommon.clsHerbsCarStructure; its records are those of cspModCommon.
Namespace pelnodexModCommon
    Public Class clsHerbsCarStructure
        Inherits cspModCommon.clsHerbsCarStructure
    End Class
End Namespace
