' Stand-in for the item list of GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType (Items).
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class ListItemInfoCollection
        Inherits List(Of ListItemInfo)

        ''' <summary>Adds an item of one text.</summary>
        Public Overloads Sub Add(text As String)
            Add(New ListItemInfo(text))
        End Sub
    End Class
End Namespace
