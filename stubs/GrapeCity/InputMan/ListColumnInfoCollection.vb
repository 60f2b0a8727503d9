' Stand-in for the list columns of GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType (ListColumns).
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class ListColumnInfoCollection
        Inherits List(Of ListColumnInfo)

        Public Overloads Sub Add(header As String)
            Add(New ListColumnInfo(header))
        End Sub
    End Class
End Namespace
