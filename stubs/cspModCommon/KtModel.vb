' Stand-in for the maker's cspModCommon.KtModel: a row of the code-name table kt.
Namespace cspModCommon
    Public Class KtModel
        Public code As String = "", myung As String = "", kita As String = "", username As String = ""
        Public Sub New()
        End Sub
        Public Sub New(row As DataRow)
            ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(Me, row)
        End Sub
    End Class
End Namespace
