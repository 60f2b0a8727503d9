' Stand-in for the maker's cspModCommon.HCheopDataListData: reads the herb lines of 첩약 prescriptions (hcheopdatalist).
Namespace cspModCommon
    Public Class HCheopDataListData
        ''' <summary>The rows of hcheopdatalist (fields; where is text after WHERE 1=1).</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of HCheopDataListModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM hcheopdatalist WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                       Dim m As New HCheopDataListModel
                                                       ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
                                                       Return m
                                                   End Function).ToList()
        End Function
    End Class
End Namespace
