' Stand-in for the maker's cspModCommon.MemberData: reads the users (member).
Namespace cspModCommon
    Public Class MemberData
        Public Shared Function GetList(fields As String, where As String) As List(Of MemberModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM member WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of MemberModel)(r)).ToList()
        End Function
        ''' <summary>The member of user_id id with the column asked for (user_jinchal), under the extra condition given.</summary>
        Public Shared Function GetModel(id As String, fields As String, where As String) As MemberModel
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT user_id, {fields} FROM member WHERE user_id = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(id, ""))}' {where} LIMIT 1", modCommon.WSREC.DBDir)
            Return If(dt.Rows.Count = 0, New MemberModel With {.id = If(id, "")}, BrData.ModelOf(Of MemberModel)(dt.Rows(0)))
        End Function
    End Class
End Namespace
