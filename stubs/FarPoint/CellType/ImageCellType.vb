' Stand-in for FarPoint.Win.Spread.CellType.ImageCellType: a cell that shows an image value and takes no edit.
Namespace FarPoint.Win.Spread.CellType
    Public Class ImageCellType
        Inherits BaseCellType

        ''' <summary>A FarPoint.Win.RenderStyle (typed Object until that enum is in).</summary>
        Public Property Style As Object

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.None
            End Get
        End Property

        ''' <summary>An image shows no text.</summary>
        Public Overrides Function FormatValue(value As Object) As String
            If TypeOf value Is System.Drawing.Image Then Return ""
            Return MyBase.FormatValue(value)
        End Function
    End Class
End Namespace
