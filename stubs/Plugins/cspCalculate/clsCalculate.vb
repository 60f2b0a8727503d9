' Stand-in for the plug-in cspCalculate.dll, class clsCalculate: reads a fee code (ys / hys) with its name of the date
' (jk / hjk) into a wysRecord; ReadResult tells why a code can't be used ("" when it can).
Imports cspCalculateStructure
Imports Plugins.PluginDialogs

Namespace cspCalculate
    Public Class clsCalculate
        Public Function ysReadFromCode(code As String, ymd As String, yuhyung As String, Optional jinchal As String = "", Optional hanbang As Boolean = False) As clsCalculateStructure.wysRecord
            Return Read("", code, ymd)
        End Function

        Public Function ysReadFromCodeH(code As String, ymd As String, yuhyung As String, Optional jinchal As String = "", Optional hanbang As Boolean = False) As clsCalculateStructure.wysRecord
            Return Read("h", code, ymd)
        End Function

        Private Shared Function Read(h As String, code As String, ymd As String) As clsCalculateStructure.wysRecord
            Dim r As New clsCalculateStructure.wysRecord With {.ReadResult = ""}
            Dim sql = $"SELECT y.*, k.jk_kormyung, k.jk_ycode FROM {h}ys y LEFT JOIN {h}jk k ON k.jk_code = y.ys_code AND k.jk_ymd =
 (SELECT MAX(jk_ymd) FROM {h}jk WHERE jk_code = y.ys_code AND jk_ymd <= @ymd) WHERE y.ys_code = @code"
            Dim t = Query(Nothing, Nothing, sql, New With {code, ymd})
            If t.Rows.Count = 0 Then
                r.ReadResult = $"등록되지 않은 코드입니다. ({code})"
                Return r
            End If
            Dim row = t.Rows(0)
            Dim jungji = Field(row, "ys_jungji")
            If jungji <> "" AndAlso jungji <= ymd Then r.ReadResult = $"사용이 중지된 코드입니다. ({code} {jungji})"
            r.korMyung = Field(row, "jk_kormyung")
            r.Ilto = Field(row, "ys_ilto")
            r.Haesu = Field(row, "ys_haesu")
            r.Yongbup = Field(row, "ys_yongbup")
            r.hCode = Field(row, "ys_hcode")
            r.mCode = Field(row, "ys_mcode")
            r.Dcode = Field(row, "ys_dcode")
            r.yCode = Field(row, "jk_ycode")
            Return r
        End Function
    End Class
End Namespace
