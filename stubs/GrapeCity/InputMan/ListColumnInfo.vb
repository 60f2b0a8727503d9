' Stand-in for a column of the drop-down list of GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class ListColumnInfo
        Public Property Header As String
        Public Property Width As Integer = 100

        Public Sub New(header As String)
            Me.Header = header
        End Sub
    End Class
End Namespace
