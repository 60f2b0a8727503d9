' Stand-in for the maker's cspModCommon.clsJinryo: look-ups for a visit; the diagnosis name of a code on the visit's day.
Namespace cspModCommon
    Public Class clsJinryo
        ''' <summary>The name of the diagnosis code valid on the visit's day ("" when none).</summary>
        Public Shared Function skMyungSeek(code As String, ymd As String, saup As String, chart As String, weibgu As String, yuhyung As String,
                                           jinchal As String, Optional hanbang As Boolean = False) As String
            Return modCommon.skMyungSeek(code, ymd, hanbang)
        End Function
    End Class
End Namespace
