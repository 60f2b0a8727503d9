''' <summary>The column index of a sheet for a column's tag or name, e.g. Function(tag) .Columns(tag).Index.</summary>
Public Delegate Function ColumnIndexLookup(Of TKey, TValue)(key As TKey) As TValue
