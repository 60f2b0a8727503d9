''' <summary>Builds a piece of SQL for the column it is given (e.g. the keyword LIKE clause of one column).</summary>
Public Delegate Function FieldNameSelector(Of T, TResult)(FieldName As T) As TResult
