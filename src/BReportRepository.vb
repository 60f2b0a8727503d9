Imports cspModCommon
Imports cspVarSetup

Public Class BReportRepository
    ''' <summary>
    ''' Looks up the stored bre_num for the visit that matches all six key fields of xrayR. Rows
    ''' whose number is empty or whose bre_dc is '1' are ignored.
    ''' </summary>
    Shared Function GetNum(xrayR As frmReading.XrayRecord) As String
        Dim query As String = $"
SELECT bre_num FROM breport 
WHERE bre_saup = @saup 
AND bre_weibgu = @weibgu 
AND bre_chart = @chart 
AND bre_yuhyung = @yuhyung 
AND bre_jinchal = @jinchal 
AND bre_ymd = @ymd 
AND bre_num <> '' 
AND bre_dc <> '1' "
        Dim num = modCommon.DpQuery(Of String)(DbConnection, query, New With {
            .saup = xrayR.Saup,
            .weibgu = xrayR.Weibgu,
            .chart = xrayR.Chart,
            .yuhyung = xrayR.Yuhyung,
            .jinchal = xrayR.Jinchal,
            .ymd = xrayR.Ymd
        }, WSREC.DBDir).FirstOrDefault()
        ' Only the first match is used, and it is trimmed. With no match, the value comes from
        ' modDataSeek.MaxYeonNO for the same xrayR.Ymd.
        If num IsNot Nothing Then
            Return Trim(num & "")
        End If
        Return modDataSeek.MaxYeonNO(xrayR.Ymd)
    End Function
End Class
