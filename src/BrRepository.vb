Imports cspModCommon.modCommon
Imports cspVarSetup

Public Class BrRepository
    ''' <summary>
    ''' The br code is "13" followed by yongbup. The trimmed br_username of the first row is
    ''' returned, and &amp; "" turns no row into an empty string.
    ''' </summary>
    Shared Function GetAfGubun(yongbup As String) As String
        Dim query As String = $"
SELECT br_username FROM br
WHERE br_code = @code"
        Return Trim(DpQuery(Of String)(DbConnection, query, New With {.code = "13" & yongbup}, WSREC.DBDir).FirstOrDefault() & "")
    End Function

    ''' <summary>
    ''' Does the same lookup with Hcode as the prefix and returns br_myung. For example, Hcode "13"
    ''' with YongBup "05" queries code "1305".
    ''' </summary>
    Shared Function GetBrMyung(YongBup As String, Hcode As String) As String
        Dim query = $"
SELECT br_myung FROM br
WHERE br_code = @code"
        Return Trim(DpQuery(Of String)(DbConnection, query, New With {.code = Hcode & YongBup}, WSREC.DBDir).FirstOrDefault() & "")
    End Function

    ''' <summary>
    ''' Reads br codes beginning with "70" from cs2002, with the first two characters cut off by
    ''' MID(br_code, 3). No rows gives an empty list.
    ''' </summary>
    Shared Function GetTuplesChamgo() As List(Of (String, String))
        Dim query = "
SELECT MID(br_code, 3) code, br_myung FROM br 
WHERE br_code LIKE '70%'
ORDER BY br_code 
"
        Dim brList = DpQuery(Of cspModels.Cs2002.Br)(DbConnection, query, Nothing, "cs2002").ToList
        Dim tuples As New List(Of (String, String))
        If brList.Count > 0 Then
            brList.ForEach(Sub(br) tuples.Add((br.Code, Trim(br.Myung & ""))))
        End If
        Return tuples
    End Function

End Class
