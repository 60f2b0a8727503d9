' Stand-in for the maker's cspModCommon.EnumList: the text forms of its enums kept in the tables.
Namespace cspModCommon
    Public Class EnumList
        Public Class SaveLog
            ''' <summary>The kind as kept in a log row (its number: 1 new, 2 changed, 3 deleted).</summary>
            Public Shared Function ConvertToString(kind As SaveLogKind) As String
                Return CInt(kind).ToString()
            End Function
        End Class
    End Class
End Namespace
