' Stand-in for DevComponents.DotNetBar.SuperGrid.GridCell: one value of a grid row.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridCell
        Private mValue As Object
        Friend Row As GridRow

        Public Sub New()
        End Sub

        Public Sub New(value As Object)
            mValue = value
        End Sub

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(v As Object)
                mValue = v
                Row?.Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean

        Public ReadOnly Property GridRow As GridRow
            Get
                Return Row
            End Get
        End Property
    End Class
End Namespace
