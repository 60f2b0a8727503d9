' Stand-in for the maker's cspModCommon.CallVariableModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class CallVariableModel
        Public code As String = ""
        Public myung As String = ""
        Public engMyung As String = ""
        Public yewe As String = ""
        Public bu As String = ""
        Public ilto As String = ""
        Public haesu As String = ""
        Public chongto As String = ""
        Public yongbup As String = ""
        Public chamgo As String = ""
        Public gu As String = ""
        Public basis As String = ""
        Public seCode As String = ""
        Public chim As String = ""
        Public hyul1 As String = ""
        Public hyul2 As String = ""
        Public hyul3 As String = ""
        Public oneDose As String = ""
        Public interval As String = ""
        Public maxHaesu As String = ""
        Public jGubun As String = ""
        Public yCode As String = ""
        Public pulimYn As String = ""
        Public gubun As String = ""
        Public tag As String = ""
        Public mcSeq As String = ""
        Public sk_imperfect As String = ""
        Public sk_kwamok As String = ""
        Public sk_ilyun As String = ""
        Public mcChongtoFix As Boolean
        ''' <summary>Fills the 상병 (sk) fields from a row of sk, skquery or sknames; a column the query didn't select stays "" (the 일련 is skn_ilyun when joined with sknames).</summary>
        Public Sub SetVariables_Sk(r As Object)
            Dim col = Function(n As String) If(TypeOf r Is DataRow AndAlso Not DirectCast(r, DataRow).Table.Columns.Contains(n), "", modCommon.ReadString(r(n)))
            code = col("sk_code") : myung = col("sk_kormyung") : engMyung = col("sk_engmyung")
            sk_imperfect = col("sk_imperfect") : sk_kwamok = col("sk_kwamok") : sk_ilyun = col("skn_ilyun") & col("sk_ilyun")
        End Sub
    End Class
End Namespace
