' Stand-in for the maker's pelnodexModels assembly (the twin of cspModels): the files import pelnodexModels.Cs2002
' and name nothing from it, so it holds one empty module that lets the Imports resolve.
Namespace pelnodexModels.Cs2002
    Friend Module pelnodexModelsMarker
    End Module
End Namespace
