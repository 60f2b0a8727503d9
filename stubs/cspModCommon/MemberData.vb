' Stand-in for the maker's cspModCommon.MemberData: reads the users (member).
Namespace cspModCommon
    Public Class MemberData
        Public Shared Function GetList(fields As String, where As String) As List(Of MemberModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM member WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of MemberModel)(r)).ToList()
        End Function
        ''' <summary>The user of that id (an empty model when none).</summary>
        Public Shared Function GetModel(id As String, fields As String, where As String) As MemberModel
            Return If(DataRows.Load(Of MemberModel)("member", fields, "AND user_id = @id " & where, param:=New With {id}).FirstOrDefault(), New MemberModel)
        End Function
    End Class
End Namespace
