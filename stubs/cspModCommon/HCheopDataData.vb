' Stand-in for the maker's cspModCommon.HCheopDataData: reads the herbal-prescription heads (hcheopdata) and the
' code settings kept on its cd_index 2 row.
Namespace cspModCommon
    Public Class HCheopDataData
        Public Shared Function GetList(fields As String, where As String) As List(Of HCheopDataModel)
            Return DataRows.Load(Of HCheopDataModel)("hcheopdata", fields, where)
        End Function
        ''' <summary>The first head matching where (an empty model when none).</summary>
        Public Shared Function GetModel(fields As String, where As String) As HCheopDataModel
            Return If(GetList(fields, where).FirstOrDefault(), New HCheopDataModel)
        End Function
        ''' <summary>The codes set for herbal orders: the claim code of the visit type (08: cd_syscode, else cd_yscode),
        ''' the ward code and the decoction code.</summary>
        Public Shared Function GetCodeSettings(yuhyung As String) As (소아코드 As String, 병동코드 As String, 탕전코드 As String)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, "SELECT cd_yscode, cd_syscode, cd_byscode, cd_tyscode FROM hcheopdata WHERE cd_index = 2 LIMIT 1", modCommon.WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ("", "", "")
            Dim r = dt.Rows(0)
            Return (Trim(r(If(yuhyung = "08", "cd_syscode", "cd_yscode")) & ""), Trim(r("cd_byscode") & ""), Trim(r("cd_tyscode") & ""))
        End Function
    End Class
End Namespace
