' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo: one row of a multi-column combo list.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class ListItemInfo
        Public Property SubItems As Object()
        ''' <summary>The text colour of the item in the drop-down list.</summary>
        Public Property ForeColor As System.Drawing.Color

        Public Sub New(ParamArray subItems As Object())
            Me.SubItems = If(subItems, New Object() {})
        End Sub

        ''' <summary>The sub item at an index, or Nothing where there is none.</summary>
        Public Function SubItem(index As Integer) As Object
            If index < 0 OrElse index >= SubItems.Length Then Return Nothing
            Return SubItems(index)
        End Function

        Public Overrides Function ToString() As String
            Return If(SubItem(0), "").ToString()
        End Function
    End Class
End Namespace
