' Part of the stand-in for the maker's cspModComSpread: the button cell of a group head row made by
' modComSpread.Node_Create (opened and closed by SprNode_ButtonClicked / SprNode_ButtonClicked_Desc).
Imports FarPoint.Win.Spread.CellType

Namespace cspModComSpread
    ''' <summary>The button cell of a group head; Expanded tells whether the rows of its key show.</summary>
    Public Class GroupNodeCellType
        Inherits ButtonCellType

        Public Property Key As String
        Public Property Expanded As Boolean
        ''' <summary>The image the head was made with and the one it changes to when clicked.</summary>
        Public Property FirstImage As Image
        Public Property SecondImage As Image

        Public Overrides Function FormatValue(value As Object) As String
            Dim t = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            Return If(Expanded, "−", "+") & If(t = "", "", " " & t)
        End Function
    End Class
End Namespace
