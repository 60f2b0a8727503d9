' Stand-in for the maker's cspModComRecord.modComRecord: the module that holds the code (cc) and change (ch)
' records, one file a record beside this one.
Namespace cspModComRecord
    Partial Public Module modComRecord
    End Module
End Namespace
