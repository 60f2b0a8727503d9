' Stand-in for the maker's cspModCommon.StayOverListData: reads the patients' going-out and overnight-stay list (sol).
Namespace cspModCommon
    Public Class StayOverListData
        Public Shared Function GetList(fields As String, where As String) As List(Of StayOverListModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM sol WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                        Dim m As New StayOverListModel
                                                        ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
                                                        Return m
                                                    End Function).ToList()
        End Function
    End Class
End Namespace
