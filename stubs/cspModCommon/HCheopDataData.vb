' Stand-in for the maker's cspModCommon.HCheopDataData: reads the 첩약 prescriptions and templates (hcheopdata)
' and the claim codes kept on its settings row (cd_index 2).
Namespace cspModCommon
    Public Class HCheopDataData
        ''' <summary>The claim codes of a visit type: the 자보/산재 claim code, the ward code and the decoction-fee code.</summary>
        Public Class CodeSettings
            Public 소아코드 As String = ""
            Public 병동코드 As String = ""
            Public 탕전코드 As String = ""
        End Class
        ''' <summary>The rows of hcheopdata (fields; where is text after WHERE 1=1).</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of HCheopDataModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM hcheopdata WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                       Dim m As New HCheopDataModel
                                                       ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
                                                       Return m
                                                   End Function).ToList()
        End Function
        ''' <summary>The first row found (an empty model when none).</summary>
        Public Shared Function GetModel(fields As String, where As String) As HCheopDataModel
            Return If(GetList(fields, where).FirstOrDefault(), New HCheopDataModel)
        End Function
        ''' <summary>The codes of the settings row: 산재 (08) claims use cd_syscode, the others cd_yscode.</summary>
        Public Shared Function GetCodeSettings(yuhyung As String) As CodeSettings
            Dim r As New CodeSettings
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, "SELECT cd_yscode, cd_byscode, cd_syscode, cd_tyscode FROM hcheopdata WHERE cd_index = 2 LIMIT 1", modCommon.WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return r
            Dim row = dt.Rows(0)
            r.소아코드 = Trim(modCommon.ReadString(row(If(Trim(yuhyung) = "08", "cd_syscode", "cd_yscode"))))
            r.병동코드 = Trim(modCommon.ReadString(row("cd_byscode")))
            r.탕전코드 = Trim(modCommon.ReadString(row("cd_tyscode")))
            Return r
        End Function
    End Class
End Namespace
