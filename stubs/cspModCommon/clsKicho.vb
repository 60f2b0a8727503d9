' Stand-in for the maker's cspModCommon.clsKicho: look-ups of the base codes: phrases of the cc table (by kind and
' code) and diagnosis names.
Namespace cspModCommon
    Public Class clsKicho
        ''' <summary>A phrase of the cc table.</summary>
        Public Structure ccStruct
            Public Gubun, Code, Myung, Bunryu As String
        End Structure
        ''' <summary>The phrase of kind gubun and code (bunryu "00": any group); an empty one when none.</summary>
        Public Shared Function GetCCStruct(gubun As String, code As String, Optional bunryu As String = "00") As ccStruct
            Dim dt = DataRows.Load(Of ccStruct)("cc", "cc_gubun, cc_code, cc_myung, cc_bunryu",
                "AND cc_gubun = @gubun AND cc_code = @code" & If(bunryu = "00" OrElse bunryu = "", "", " AND cc_bunryu = @bunryu") & " LIMIT 1", param:=New With {gubun, code, bunryu})
            If dt.Count = 0 Then Return New ccStruct With {.Gubun = gubun, .Code = code, .Myung = "", .Bunryu = ""}
            Return dt(0)
        End Function
        ''' <summary>The name of a diagnosis code valid on ymd.</summary>
        Public Shared Function skMyungSeek(code As String, ymd As String, Optional hanbang As Boolean = False) As String
            Return modCommon.skMyungSeek(code, ymd, hanbang)
        End Function
    End Class
End Namespace
