' Stand-in for the maker's pelnodexModCommon.SettingsBool: the twin of cspModCommon.SettingsBool (the same members).
Namespace pelnodexModCommon
    Public Class SettingsBool
        Inherits cspModCommon.SettingsBool
    End Class
End Namespace
