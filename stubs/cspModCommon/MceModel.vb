' Stand-in for the maker's cspModCommon.MceModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class MceModel
        Public yscode As String = ""
        Public chamgo As String = ""
        Public index As String = ""
        Public chongto As String = ""
        Public ilto As String = ""
        Public haesu As String = ""
        Public gupyeo As String = ""
        Public yongbup As String = ""
        Public basis As String = ""
        Public secode As String = ""
        Public chim As String = ""
        Public hyul1 As String = ""
        Public hyul2 As String = ""
        Public hyul3 As String = ""
        Public etc1 As String = ""
        Public etc2 As String = ""
        Public etc3 As String = ""
        Public etc4 As String = ""
        Public yewe As String = ""
        Public Sub New()
        End Sub
        ''' <summary>Fills the fields from a row of mce (column mce_field fills field).</summary>
        Public Sub New(r As DataRow)
            For Each f In GetType(MceModel).GetFields()
                If r.Table.Columns.Contains("mce_" & f.Name) Then f.SetValue(Me, Trim(r("mce_" & f.Name) & ""))
            Next
        End Sub
        Public Sub New(other As MceModel)
            For Each f In GetType(MceModel).GetFields()
                f.SetValue(Me, f.GetValue(other))
            Next
        End Sub
    End Class
End Namespace
