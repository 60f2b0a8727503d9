' Stand-in for the maker's cspModCommon.BaseListData: settings kept in the baselist table (bl_gubun = group,
' bl_code = name, bl_myung = "1"/"0") that a screen reads and changes.
Namespace cspModCommon
    Public Class BaseListData
        Public Shared ReadOnly 첩약 As New G첩약

        Public Class G첩약
            Public Property 자보청구사용 As Boolean
                Get
                    Return Read("첩약", "자보청구사용")
                End Get
                Set(value As Boolean)
                    Write("첩약", "자보청구사용", value)
                End Set
            End Property
            Public Property 병동코드사용 As Boolean
                Get
                    Return Read("첩약", "병동코드사용")
                End Get
                Set(value As Boolean)
                    Write("첩약", "병동코드사용", value)
                End Set
            End Property
            Public Property 자보탕전료사용 As Boolean
                Get
                    Return Read("첩약", "자보탕전료사용")
                End Get
                Set(value As Boolean)
                    Write("첩약", "자보탕전료사용", value)
                End Set
            End Property
        End Class

        Private Shared Function Read(group As String, name As String) As Boolean
            Dim v = Trim(modCommon.ReadString(modCommon.DpQueryFirst(Of String)(modCommon.DbConnection,
                "SELECT bl_myung FROM baselist WHERE bl_gubun = @g AND bl_code = @c LIMIT 1", New With {.g = group, .c = name}, modCommon.WSREC.DBDir)))
            Return v = "1" OrElse v.ToUpper = "Y" OrElse v.ToUpper = "TRUE"
        End Function
        Private Shared Sub Write(group As String, name As String, value As Boolean)
            Dim p = New With {.g = group, .c = name, .v = If(value, "1", "0")}
            If modCommon.DpExecute(modCommon.DbConnection, "UPDATE baselist SET bl_myung = @v WHERE bl_gubun = @g AND bl_code = @c", p, modCommon.WSREC.DBDir) = 0 Then
                modCommon.DpExecute(modCommon.DbConnection, "INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES (@g, @c, @v)", p, modCommon.WSREC.DBDir)
            End If
        End Sub
    End Class
End Namespace
