' Stand-in for the maker's cspModCommon.DapperMapper: lets Dapper fill a model whose properties name their
' columns with a Column attribute (System.ComponentModel.DataAnnotations.Schema); other columns go by name.
Imports System.ComponentModel.DataAnnotations.Schema
Imports Dapper

Namespace cspModCommon
    Public NotInheritable Class DapperMapper
        Public Shared Sub SetTypeMap(ParamArray types As Type())
            For Each t In types
                SqlMapper.SetTypeMap(t, New CustomPropertyTypeMap(t,
                    Function(type, column) If(type.GetProperties().FirstOrDefault(
                        Function(p) String.Equals(p.GetCustomAttributes(GetType(ColumnAttribute), True).Cast(Of ColumnAttribute)().FirstOrDefault()?.Name, column, StringComparison.OrdinalIgnoreCase)),
                        type.GetProperties().FirstOrDefault(Function(p) String.Equals(p.Name, column, StringComparison.OrdinalIgnoreCase)))))
            Next
        End Sub
    End Class
End Namespace
