' Stand-in for the set of images a FarPoint Spread check box cell draws in its states (CheckBoxCellType.Picture).
Namespace FarPoint.Win.Spread.CellType
    Public Class CheckBoxPicture
        Public Property [True] As System.Drawing.Image
        Public Property [False] As System.Drawing.Image
        Public Property TruePressed As System.Drawing.Image
        Public Property FalsePressed As System.Drawing.Image
        Public Property TrueDisabled As System.Drawing.Image
        Public Property FalseDisabled As System.Drawing.Image
        Public Property Indeterminate As System.Drawing.Image
        Public Property IndeterminatePressed As System.Drawing.Image
        Public Property IndeterminateDisabled As System.Drawing.Image
    End Class
End Namespace
