' Part of the stand-in for the maker's cspModels: the models name their properties after the table's columns less
' the table prefix (ns_auto -> Auto, con_consult -> ConConsult where the short name is the class's own). Use() lets
' Dapper fill the models of cspModels / pelnodexModels that way: a column goes to the property of its whole name
' without underscores, else to the property of the part after the prefix.
Imports Dapper

Namespace cspModels
    Public NotInheritable Class ColumnMap
        Private Shared _used As Boolean

        Public Shared Sub Use()
            If _used Then Return
            _used = True
            Dim fallback = SqlMapper.TypeMapProvider
            SqlMapper.TypeMapProvider = Function(t As Type)
                                            If t.Namespace Is Nothing OrElse Not (t.Namespace.StartsWith("cspModels") OrElse t.Namespace.StartsWith("pelnodexModels")) Then Return fallback(t)
                                            Return New CustomPropertyTypeMap(t, Function(type, column) FindProperty(type, column))
                                        End Function
        End Sub

        Private Shared Function FindProperty(t As Type, column As String) As Reflection.PropertyInfo
            Dim props = t.GetProperties()
            Dim whole = column.Replace("_", "")
            Dim p = props.FirstOrDefault(Function(x) String.Equals(x.Name, whole, StringComparison.OrdinalIgnoreCase))
            Dim i = column.IndexOf("_"c)
            If p Is Nothing AndAlso i >= 0 Then
                Dim part = column.Substring(i + 1).Replace("_", "")
                p = props.FirstOrDefault(Function(x) String.Equals(x.Name, part, StringComparison.OrdinalIgnoreCase))
            End If
            Return p
        End Function
    End Class
End Namespace
