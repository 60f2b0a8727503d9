''' <summary>A row of a bound tree: Key and ParentKey join it to its parent, Text shows, Value carries the item.</summary>
Public Class NodeData
    Public Property Key As String
    Public Property ParentKey As String
    Public Property Text As String
    Public Property Value As Object
End Class
