' Stand-in for the maker's cspModCommon.clsKicho: look-ups of the base codes: phrases of the cc table (by kind and
' code), diagnosis names and the claim item of a usage.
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
        ''' <summary>The claim item (항/목) that a usage (용법) puts an order under: the usage row (kt 'yb') names it in
        ''' kt_hcode/kt_mcode; hCode and mCode stay as they are when it names none.</summary>
        Public Shared Sub mCodeSeek(hanbang As Boolean, yongbup As String, ByRef hCode As String, ByRef mCode As String)
            If Trim(If(yongbup, "")) = "" Then Return
            Dim dt = modCommon.DpQuery(Of (h As String, m As String))(modCommon.DbConnection,
                "SELECT kt_hcode, kt_mcode FROM kt WHERE kt_code = 'yb' AND kt_kita = @yongbup LIMIT 1", New With {yongbup}, modCommon.WSREC.DBDir).ToList()
            If dt.Count = 0 OrElse Trim(modCommon.ReadString(dt(0).h)) = "" Then Return
            hCode = Trim(dt(0).h) : mCode = Trim(modCommon.ReadString(dt(0).m))
        End Sub
    End Class
End Namespace
