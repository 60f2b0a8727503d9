' Stand-in for FarPoint.Win.Spread.CellType.ButtonCellType: a cell drawn as a push button with its text.
Namespace FarPoint.Win.Spread.CellType
    Public Class ButtonCellType
        Inherits BaseCellType

        Public Property Text As String = ""
        Public Property TextColor As System.Drawing.Color = System.Drawing.SystemColors.ControlText
        Public Property ButtonColor As System.Drawing.Color = System.Drawing.SystemColors.Control
        Public Property ButtonColor2 As System.Drawing.Color = System.Drawing.SystemColors.Control

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.Button
            End Get
        End Property

        Public Overrides Function FormatValue(value As Object) As String
            Return Text
        End Function
    End Class
End Namespace
