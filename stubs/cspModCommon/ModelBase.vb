' Stand-in for the maker's cspModCommon.ModelBase: the base of the data models that fill themselves from a row (columns named like tbl_field fill field).
Namespace cspModCommon
    Public MustInherit Class ModelBase
        Public Sub SetFieldsFromStruct(row As Object)
            ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(Me, row)
        End Sub
        Public Sub SetProperties(row As Object)
            ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(Me, row)
        End Sub
    End Class
End Namespace
