' Stand-in for the maker's cspModCommon.KtData: reads the kt code table into KtModel. kt_code is a two-digit group
' and a two-digit code ("2701": group 27, code 01).
Namespace cspModCommon
    Public Class KtData
        ''' <summary>The rows of kt matching where (text after WHERE 1=1); code is the whole kt_code when fullCode, else the
        ''' part after the group.</summary>
        Public Shared Function GetList(fields As String, where As String, Optional fullCode As Boolean = True) As List(Of KtModel)
            Dim result As New List(Of KtModel)
            Using r = modCommon.MyReader(modCommon.DbConnection, $"SELECT {fields} FROM kt WHERE 1=1 {where}", modCommon.WSREC.DBDir)
                Dim has = Function(n As String) Enumerable.Range(0, r.FieldCount).Any(Function(i) r.GetName(i) = n)
                While r.Read()
                    Dim code = If(has("kt_code"), Trim(r("kt_code") & ""), "")
                    result.Add(New KtModel With {.code = If(fullCode, code, Mid(code, 3)), .myung = If(has("kt_myung"), Trim(r("kt_myung") & ""), "")})
                End While
            End Using
            Return result
        End Function
    End Class
End Namespace
