' Stand-in for the maker's cspModCommon.INurseRecordListener: a screen that NurseRecordLink keeps.
Namespace cspModCommon

    Public Interface INurseRecordListener
    End Interface
End Namespace
