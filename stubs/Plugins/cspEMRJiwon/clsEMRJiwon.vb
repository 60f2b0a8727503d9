' Stand-in for the plug-in cspEMRJiwon.dll, class clsEMRJiwon: reads a herbal decoction row (hcheopdata, cd_*) with
' its herbs (hcheopdatalist, cdl_*) into an hCheopDataRecord, and prints the decoction form of a record.
Imports cspCalculateStructure
Imports Plugins.PluginDialogs

Namespace cspEMRJiwon
    Public Class clsEMRJiwon
        Public Function CheopDataReadFromDR(dr As DataRow) As clsCalculateStructure.hCheopDataRecord
            Dim f = Function(n As String) Field(dr, "cd_" & n)
            Dim r As New clsCalculateStructure.hCheopDataRecord With {
                .Auto = CLng(Val(f("auto"))), .Saup = f("saup"), .Chart = f("chart"), .Suname = f("suname"), .Ymd = f("ymd"), .Seq = CInt(Val(f("seq"))),
                .bSeq = CInt(Val(f("bseq"))), .Gubun = f("gubun"), .chCode = f("chcode"), .Myung = f("myung"), .Hanja = f("hanja"), .Bunryu1 = f("bunryu1"),
                .skCode = f("skcode"), .skName = f("skname"), .skGubun = f("skgubun"), .Cheop = CInt(Val(f("cheop"))), .Chongto = CInt(Val(f("chongto"))),
                .Haesu = CInt(Val(f("haesu"))), .Pack = CInt(Val(f("pack"))), .CC = CInt(Val(f("cc"))), .Kumak = Val(f("kumak")), .YsCode = f("yscode"),
                .bYsCode = f("byscode"), .sYsCode = f("syscode"), .tysCode = f("tyscode"), .Jujung = f("jujung"), .Chamgo = f("chamgo"),
                .OrderChamgo = f("orderchamgo"), .Status = f("status"), .Reason = f("reason"), .notSubmit = f("notsubmit"), .acceptNO = f("acceptno"),
                .cheopList = New List(Of clsCalculateStructure.hCheopDataListRecord)}
            If r.Auto <> 0 Then
                For Each l As DataRow In Query(Nothing, Nothing, "SELECT * FROM hcheopdatalist WHERE cdl_cdauto = @cdAuto ORDER BY cdl_dup", New With {.cdAuto = r.Auto}).Rows
                    r.cheopList.Add(New clsCalculateStructure.hCheopDataListRecord With {.Auto = CLng(Val(Field(l, "cdl_auto"))), .cdAuto = r.Auto,
                        .Code = Field(l, "cdl_code"), .Yakjae = Field(l, "cdl_yakje"), .Sungbun = Field(l, "cdl_sungbun"), .Volumn = Val(Field(l, "cdl_volumn")),
                        .Danwi = Field(l, "cdl_danwi"), .Status = Field(l, "cdl_status"), .Dup = Field(l, "cdl_dup")})
                Next
            End If
            Return r
        End Function

        ''' <summary>Prints the decoction form of the record (the first two arguments are not used by the callers).</summary>
        Public Sub CheopLoad(owner As Object, index As Integer, rec As clsCalculateStructure.hCheopDataRecord, preview As Boolean)
            Dim lines As New List(Of String) From {
                $"차트번호 {rec.Chart}   성명 {rec.Suname}   성별 {rec.Sex}   나이 {rec.Age}",
                $"주소 {rec.Juso}", $"진료일자 {rec.Ymd}   진료의 {rec.Jinchal}   유형 {rec.Yuhyung}   병실 {rec.bsCode}",
                $"처방 {rec.Myung} {rec.Hanja}   첩수 {rec.Cheop}   총투 {rec.Chongto}   팩 {rec.Pack}   cc {rec.CC}",
                $"상병 {rec.skCode} {rec.skName}", $"참고 {rec.Chamgo} {rec.OrderChamgo}", ""}
            If rec.cheopList IsNot Nothing Then lines.AddRange(rec.cheopList.Select(Function(l) $"{l.Code}  {l.Yakjae}  {l.Volumn} {l.Danwi}"))
            PrintLines("첩약 처방", lines)
        End Sub
    End Class
End Namespace
