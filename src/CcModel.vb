''' <summary>
''' One group of the cc classification (분류 / etc2 / etc3) for the symptom tree: GroupIndex is its level,
''' and only the levels up to it are set, so the group's rows are those matching every set level.
''' </summary>
Public Class CcModel
    Public Property Bunryu As String = ""
    Public Property Etc2 As String = ""
    Public Property Etc3 As String = ""
    Public Property GroupIndex As Integer

    ''' <summary>Each group path of the rows once, parents before children, in the rows' order.</summary>
    Public Shared Function Groups(nodes As IEnumerable(Of CcNode)) As List(Of CcModel)
        Dim ret As New List(Of CcModel)
        Dim seen As New HashSet(Of String)
        For Each n In nodes
            Dim path = {n.LBunryu, n.MBunryu, n.SBunryu}
            For level = 0 To 2
                If path(level) = "" OrElse Not seen.Add(String.Join("|", path.Take(level + 1))) Then Continue For
                ret.Add(New CcModel With {.Bunryu = path(0), .Etc2 = If(level > 0, path(1), ""), .Etc3 = If(level > 1, path(2), ""), .GroupIndex = level})
            Next
        Next
        Return ret
    End Function
End Class
