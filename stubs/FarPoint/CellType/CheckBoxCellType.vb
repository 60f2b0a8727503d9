' Stand-in for FarPoint.Win.Spread.CellType.CheckBoxCellType: a check box cell whose value is True or False, or with ThreeState 0 (unticked), 1 (ticked) or 2 (the third state).
Namespace FarPoint.Win.Spread.CellType
    Public Class CheckBoxCellType
        Inherits BaseCellType

        ''' <summary>The text drawn beside the box.</summary>
        Public Property Caption As String = ""
        Public Property ThreeState As Boolean
        ''' <summary>A FarPoint.Win.FocusRectangle (typed Object until that enum is in).</summary>
        Public Property FocusRectangle As Object
        Public ReadOnly Property Picture As New CheckBoxPicture

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.Check
            End Get
        End Property

        ''' <summary>The grid draws the box from the value; the text beside it is the caption.</summary>
        Public Overrides Function FormatValue(value As Object) As String
            Return Caption
        End Function

        ''' <summary>True for "True" or a non-zero number, else False.</summary>
        Public Overrides Function ParseText(text As String) As Object
            Dim b As Boolean, d As Double
            If text Is Nothing Then Return False
            text = text.Trim()
            If Boolean.TryParse(text, b) Then Return b
            If Double.TryParse(text, d) Then Return d <> 0
            Return False
        End Function
    End Class
End Namespace
