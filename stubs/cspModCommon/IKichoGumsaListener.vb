' Stand-in for the maker's cspModCommon.IKichoGumsaListener: a screen that loads a patient's 기초검사 data.
Namespace cspModCommon

    Public Interface IKichoGumsaListener
        Sub LoadData(tJR As Object) ' the caller passes a cspCalculateStructure jrRecord: to be typed so once that record is in
    End Interface
End Namespace
