' Stand-in for the maker's pelnodexModComRecord.modEMRWardRecord. The ward records the screens use (NursingRecord,
' GanhoRec and their helpers) are the project's own ComPublic.modEMRWardRecord; this module only lets the
' files' Imports of the maker's name resolve.
Namespace pelnodexModComRecord
    Public Module modEMRWardRecord
    End Module
End Namespace
