' Two Read_Nurse overloads taking one or two strings, plus Read_HistoryToNurse, which returns a
' Boolean for a ddRecord.
Imports cspCalculateStructure.clsCalculateStructure

Public Interface IPublicMainBy
    Sub Read_Nurse(chk As String, nurseString As String)
    Sub Read_Nurse(chk As String, nurseString1 As String, nurseString2 As String)
    Function Read_HistoryToNurse(ddR As ddRecord) As Boolean
End Interface
