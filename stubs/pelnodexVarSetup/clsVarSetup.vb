' Stand-in for the maker's pelnodexVarSetup.clsVarSetup, the twin of cspVarSetup.clsVarSetup: it inherits it,
' so its records (userRecord...) are the very same types.
Namespace pelnodexVarSetup
    Public Class clsVarSetup
        Inherits cspVarSetup.clsVarSetup
    End Class
End Namespace
