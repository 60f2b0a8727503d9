' Stand-in for the maker's cspModCommon.CsText: display texts of codes.
Namespace cspModCommon
    Public Class CsText
        ''' <summary>The name of an admission type code (code group 입원유형).</summary>
        Public Shared Function GetIbYuhyungText(code As String) As String
            If Trim(code) = "" Then Return ""
            Return modCommon.CodeMyungSeek("입원유형", code, False, "", False)
        End Function
    End Class
End Namespace
