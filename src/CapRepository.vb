' Loads entries from the given cap table whose cap_caauto is among the supplied ca_auto keys.
Imports cspModCommon

Public Class CapRepository
    Public Shared Function GetCapsInHistory(ByVal capTbl As String, caAutos As IEnumerable(Of Long)) As List(Of cspModCommon.CapModel)
        Return CapData.GetList(capTbl, "cap_auto, cap_caauto, cap_ymd, cap_no", $"AND cap_caauto IN ({String.Join(",", caAutos)})")
    End Function
End Class
