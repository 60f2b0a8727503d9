' Stand-in for the maker's cspModCommon.KtData: reads the kt code table (hkt for the herbal side) into KtModel.
Namespace cspModCommon
    Public Class KtData
        ''' <summary>The rows of kt (hkt when hanbang) matching where (text after WHERE 1=1), fields as asked.</summary>
        Public Shared Function GetList(fields As String, where As String, Optional hanbang As Boolean = False) As List(Of KtModel)
            Dim result As New List(Of KtModel)
            Using r = modCommon.MyReader(modCommon.DbConnection, $"SELECT {fields} FROM {If(hanbang, "hkt", "kt")} WHERE 1=1 {where}", modCommon.WSREC.DBDir)
                Dim has = Function(n As String) Enumerable.Range(0, r.FieldCount).Any(Function(i) r.GetName(i) = n)
                While r.Read()
                    Dim code = If(has("kt_code"), Trim(r("kt_code") & ""), "")
                    result.Add(New KtModel With {.group = Left(code, 2), .code = Mid(code, 3), .myung = If(has("kt_myung"), Trim(r("kt_myung") & ""), ""),
                                                 .kita = If(has("kt_kita"), Trim(r("kt_kita") & ""), "")})
                End While
            End Using
            Return result
        End Function
    End Class
End Namespace
