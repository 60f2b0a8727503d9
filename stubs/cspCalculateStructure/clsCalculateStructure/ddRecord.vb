' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.ddRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure ddRecord
            ''' <summary>Fills the text fields from a row of a dd table (column dd_field fills field).</summary>
            Public Sub New(r As DataRow)
                Dim t = Function(c As String) If(r.Table.Columns.Contains("dd_" & c), Trim(r("dd_" & c) & ""), "")
                Ymd = t("ymd") : Code = t("code") : Gubun = t("gubun") : Myung = t("myung") : CellGubun = t("cellgubun") : Jinchal = t("jinchal")
                Gupyeo = t("gupyeo") : Yuhyung = t("yuhyung") : Weibgu = t("weibgu") : Dup = t("dup") : Saup = t("saup") : Yewe = t("yewe")
                Chart = t("chart") : Chamgo = t("chamgo") : Etc3 = t("etc3") : Haesu = t("haesu") : Ilto = t("ilto") : Chongto = t("chongto")
                Etc2 = t("etc2") : Yongbup = t("yongbup") : Basis = t("basis") : Chim = t("chim") : Hyul1 = t("hyul1") : Hyul2 = t("hyul2")
                Hyul3 = t("hyul3") : Seq = t("seq") : Chojae = t("chojae") : Etc4 = t("etc4") : junyongMyung = t("junyongmyung") : seCode = t("secode")
                Etc1 = t("etc1") : Etc5 = t("etc5") : hCode = t("hcode") : mCode = t("mcode") : mcSeq = CInt(Val(t("mcseq")))
            End Sub
            Public Ymd As String
            Public Code As String
            Public Gubun As String
            Public Myung As String
            Public CellGubun As String
            Public Jinchal As String
            Public Gupyeo As String
            Public Yuhyung As String
            Public mcSeq As Integer
            Public Weibgu As String
            Public Dup As String
            Public Saup As String
            Public Yewe As String
            Public Chart As String
            Public Chamgo As String
            Public Etc3 As String
            Public Haesu As String
            Public Ilto As String
            Public Chongto As String
            Public Etc2 As String
            Public Yongbup As String
            Public Basis As String
            Public Chim As String
            Public Hyul1 As String
            Public Hyul2 As String
            Public Hyul3 As String
            Public ObjectData As Object
            Public Seq As String
            Public Chojae As String
            Public Etc4 As String
            Public junyongMyung As String
            Public Tag As Object
            Public seCode As String
            Public Etc1 As String
            Public Etc5 As String
            Public SkTabSelected As Boolean
            Public hCode As String
            Public mCode As String
        End Structure
    End Class
End Namespace
