' Stand-in for FarPoint.Win.Spread.CellType.ComboBoxCellType: a cell that offers a list of texts.
Namespace FarPoint.Win.Spread.CellType
    Public Class ComboBoxCellType
        Inherits BaseCellType

        Public Property Items As String() = New String() {}
        ''' <summary>True lets the user type a text that is not in the list.</summary>
        Public Property Editable As Boolean
        Public Property AllowEditorVerticalAlign As Boolean
        ''' <summary>A FarPoint.Win.ButtonAlign (typed Object until that enum is in).</summary>
        Public Property ButtonAlign As Object

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.Combo
            End Get
        End Property

        Public Overrides ReadOnly Property EditItems As String()
            Get
                Return If(Items, New String() {})
            End Get
        End Property

        ''' <summary>The chosen text; a text not in the list is taken only when the cell is editable.</summary>
        Public Overrides Function ParseText(text As String) As Object
            If Editable OrElse text = "" OrElse EditItems.Contains(text) Then Return text
            Return Nothing
        End Function
    End Class
End Namespace
