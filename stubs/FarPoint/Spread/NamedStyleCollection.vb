' Stand-in for FarPoint.Win.Spread.NamedStyleCollection: the grid's styles by name.
Namespace FarPoint.Win.Spread
    Public Class NamedStyleCollection
        Inherits System.Collections.ObjectModel.Collection(Of NamedStyle)

        Public Sub AddRange(styles As NamedStyle())
            For Each s In styles
                Add(s)
            Next
        End Sub

        ''' <summary>The style with the name; Nothing when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As NamedStyle
            Get
                Return Me.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property
    End Class
End Namespace
