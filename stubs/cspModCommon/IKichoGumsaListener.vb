' Stand-in for the maker's cspModCommon.IKichoGumsaListener: a screen that loads a patient's 기초검사 data.
Namespace cspModCommon

    Public Interface IKichoGumsaListener
        Sub LoadData(tJR As cspCalculateStructure.clsCalculateStructure.jrRecord)
    End Interface
End Namespace
