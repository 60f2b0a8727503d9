' Stand-in for the maker's pelnodexModCommon.CallVariableModel: the twin of cspModCommon.CallVariableModel (the same members).
Namespace pelnodexModCommon
    Public Class CallVariableModel
        Inherits cspModCommon.CallVariableModel
    End Class
End Namespace
