Imports MySql.Data.MySqlClient

''' <summary>
''' The keywords of a note search: a note matches when its column holds any one of them.
''' </summary>
Public Class KeywordFilter
    Public Property Keywords As New List(Of String)

    ''' <summary>(col LIKE '%a%' OR col LIKE '%b%') for keywords a and b; each keyword is escaped.</summary>
    Public Function BuildLikeClause(FieldName As String) As String
        Return "(" & String.Join(" OR ", Keywords.Select(Function(k) $"{FieldName} LIKE '%{MySqlHelper.EscapeString(If(k, ""))}%'")) & ")"
    End Function
End Class
