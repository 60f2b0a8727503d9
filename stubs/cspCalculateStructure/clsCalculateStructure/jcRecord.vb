' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.jcRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure jcRecord
            Public Ymd As String
            Public spCode As String
            Public ysCode As String
            Public jyDup As String
            Public Chamgo As String
            Public spGubun As String
            Public Etc1 As String
            Public Saup As String
            Public Weibgu As String
            Public Chart As String
            Public Yuhyung As String
            Public Jinchal As String
            Public chGubun As String
            Public Username As String
            Public inDate As String
            Public Dd As String
            Public Dup As Integer
            ''' <summary>Fills the record from a row of a jc table: each field from its jc_ column, where the row has it.</summary>
            Public Sub New(ro As DataRow)
                Dim v = Function(c As String) If(ro.Table.Columns.Contains("jc_" & c), Trim(ro("jc_" & c) & ""), "")
                Ymd = v("ymd") : spCode = v("spcode") : ysCode = v("yscode") : jyDup = v("jydup") : Chamgo = v("chamgo")
                spGubun = v("spgubun") : Etc1 = v("etc1") : Saup = v("saup") : Weibgu = v("weibgu") : Chart = v("chart")
                Yuhyung = v("yuhyung") : Jinchal = v("jinchal") : chGubun = v("chgubun") : Username = v("username") : inDate = v("indate")
                Dd = v("dd") : Dup = CInt(Val(v("dup")))
            End Sub
        End Structure
    End Class
End Namespace
