' Stand-in for DevExpress.XtraEditors.Controls.ComboBoxItemCollection: the items of a combo editor, kept in the
' owning combo's own item list; AddRange takes any collection (an array of enum values too).
Namespace DevExpress.XtraEditors.Controls
    Public Class ComboBoxItemCollection
        Implements IEnumerable

        Private ReadOnly inner As ComboBox.ObjectCollection

        Public Sub New(owner As ComboBox)
            inner = owner.Items
        End Sub

        Public Function Add(item As Object) As Integer
            Return inner.Add(item)
        End Function
        Public Sub AddRange(items As ICollection)
            For Each o In items
                inner.Add(o)
            Next
        End Sub
        Public Sub Insert(index As Integer, item As Object)
            inner.Insert(index, item)
        End Sub
        Public Sub Remove(item As Object)
            inner.Remove(item)
        End Sub
        Public Sub RemoveAt(index As Integer)
            inner.RemoveAt(index)
        End Sub
        Public Sub Clear()
            inner.Clear()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return inner.Count
            End Get
        End Property
        Default Public Property Item(index As Integer) As Object
            Get
                Return inner(index)
            End Get
            Set(value As Object)
                inner(index) = value
            End Set
        End Property
        Public Function IndexOf(item As Object) As Integer
            Return inner.IndexOf(item)
        End Function
        Public Function Contains(item As Object) As Boolean
            Return inner.Contains(item)
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return inner.GetEnumerator()
        End Function
    End Class
End Namespace
