' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl: the combo box that edits a
' GcComboBoxCellType cell (made by its CreateEditingControl).
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class GcComboBoxEditingControl
        Inherits GcComboBox

        Public Sub New()
        End Sub

        Public Sub New(cellType As GcComboBoxCellType)
            MyBase.New(cellType)
        End Sub
    End Class
End Namespace
