' Stand-in for FarPoint.Win.Spread.FpScrollBar: one of the grid's scroll bars, as the Designer sets it.
Namespace FarPoint.Win.Spread
    Public Class FpScrollBar
        Public Property Name As String
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Renderer As IScrollBarRenderer
        Public Property TabIndex As Integer
        Public Property Size As Size = New Size(17, 17)
        Public Property Visible As Boolean = True

        Public Property Width As Integer
            Get
                Return Size.Width
            End Get
            Set(value As Integer)
                Size = New Size(value, Size.Height)
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return Size.Height
            End Get
            Set(value As Integer)
                Size = New Size(Size.Width, value)
            End Set
        End Property
    End Class
End Namespace
