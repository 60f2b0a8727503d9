' Stand-in for the maker's cspModCommon.SkData: reads a diagnosis table into SkModel.
Namespace cspModCommon
    Public Class SkData
        ''' <summary>The first row of table matching where (an empty model when none).</summary>
        Public Shared Function GetModel(table As String, fields As String, where As String) As SkModel
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {table} WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return If(dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of SkModel)(r)).FirstOrDefault(), New SkModel)
        End Function
        ''' <summary>The name of the code in the other language (the English name for a Korean one and the reverse),
        ''' from the newest row of sk (hsk for 한방) dated on or before ymd; "" when none.</summary>
        Public Shared Function ConvertKorEngMyung(dto As ConvertKorEngMyungDto) As String
            Dim m = DataRows.Load(Of SkModel)(If(dto.Hanbang, "hsk", "sk"), "sk_code, sk_kormyung, sk_engmyung",
                "AND sk_code = @code AND sk_ymd <= @ymd ORDER BY sk_ymd DESC LIMIT 1", param:=New With {.code = Replace(If(dto.Code, ""), ".", ""), .ymd = If(dto.Ymd, "")}).FirstOrDefault()
            If m Is Nothing Then Return ""
            Return Trim(If(Trim(dto.Myung) <> "" AndAlso Trim(dto.Myung) = Trim(m.engmyung), m.kormyung, m.engmyung))
        End Function
    End Class
End Namespace
