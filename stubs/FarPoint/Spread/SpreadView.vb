' Stand-in for FarPoint.Win.Spread.SpreadView: the view of a grid that its events come from.
Namespace FarPoint.Win.Spread
    Public Class SpreadView
        Public ReadOnly Property Owner As FpSpread

        Friend Sub New(owner As FpSpread)
            Me.Owner = owner
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return Owner?.Sheets
            End Get
        End Property

        ''' <summary>The look of the grid's text tips (the grid's own).</summary>
        Public ReadOnly Property TextTipAppearance As TipAppearance
            Get
                Return Owner?.TextTipAppearance
            End Get
        End Property

        Public ReadOnly Property ActiveSheetIndex As Integer
            Get
                Return If(Owner Is Nothing, 0, Owner.ActiveSheetIndex)
            End Get
        End Property
    End Class
End Namespace
