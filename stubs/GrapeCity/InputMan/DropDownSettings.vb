' Stand-in for the drop-down settings of GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType (DropDown).
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class DropDownSettings
        Public Property Width As Integer
    End Class
End Namespace
