' Stand-in for the maker's cspModCommon.BrData: reads the class-code table br (hbr for 한방) into BrModel.
Namespace cspModCommon
    Public Class BrData
        ''' <summary>The rows matching where (text after WHERE 1=1).</summary>
        Public Shared Function GetList(fields As String, where As String, Optional hanbang As Boolean = False) As List(Of BrModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {If(hanbang, "h", "")}br WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) ModelOf(Of BrModel)(r)).ToList()
        End Function

        ''' <summary>The first row matching where; an empty model when none.</summary>
        Public Shared Function GetModel(fields As String, where As String, Optional hanbang As Boolean = False) As BrModel
            Return If(GetList(fields, where & " LIMIT 1", hanbang).FirstOrDefault(), New BrModel)
        End Function

        ''' <summary>A model filled from a row (column tbl_field fills field).</summary>
        Friend Shared Function ModelOf(Of T As {ModelBase, New})(r As DataRow) As T
            Dim m As New T
            m.SetProperties(r)
            Return m
        End Function
    End Class
End Namespace
