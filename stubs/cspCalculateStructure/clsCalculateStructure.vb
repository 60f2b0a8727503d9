' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure: the class that holds the record structures
' of the chart, order and diagnosis tables (one file a record beside this one).
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
    End Class
End Namespace
