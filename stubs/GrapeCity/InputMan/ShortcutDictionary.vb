' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionary: the shortcut keys of an InputMan cell type.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class ShortcutDictionary
        Inherits List(Of ShortcutDictionaryEntry)

    End Class
End Namespace
