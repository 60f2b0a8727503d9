' Single-method contract taking an hCheopDataRecord; loadedFromHotkey is False when omitted.
Imports cspCalculateStructure.clsCalculateStructure

Public Interface IHCheop
    Sub InputCheop(ByVal cdR As hCheopDataRecord, Optional ByVal loadedFromHotkey As Boolean = False)
End Interface
