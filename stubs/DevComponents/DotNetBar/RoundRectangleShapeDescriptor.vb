' Stand-in for DevComponents.DotNetBar.RoundRectangleShapeDescriptor: the rounded-corner shape of a button, kept as set.
Namespace DevComponents.DotNetBar
    Public Class RoundRectangleShapeDescriptor
        Public Sub New()
            Me.New(2)
        End Sub

        Public Sub New(cornerSize As Integer)
            TopLeft = cornerSize : TopRight = cornerSize : BottomLeft = cornerSize : BottomRight = cornerSize
        End Sub

        Public Property TopLeft As Integer
        Public Property TopRight As Integer
        Public Property BottomLeft As Integer
        Public Property BottomRight As Integer
    End Class
End Namespace
