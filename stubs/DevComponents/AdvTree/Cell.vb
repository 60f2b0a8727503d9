' Stand-in for DevComponents.AdvTree.Cell: one text of a tree node, shown under its column.
Namespace DevComponents.AdvTree
    Public Class Cell
        Friend Owner As Node
        Private mText As String = ""

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            mText = If(text, "")
        End Sub

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(v As String)
                mText = If(v, "")
                Owner?.RefreshView()
            End Set
        End Property

        Public Property Tag As Object

        Public ReadOnly Property Parent As Node
            Get
                Return Owner
            End Get
        End Property
    End Class
End Namespace
