' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.infectListRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure infectListRecord
            Public Auto As Long
            Public Suname As String
            Public Sex As String
            Public birthDay As String
            Public Jumin As String
            Public Piboname As String
            Public Tel As String
            Public hpTel As String
            Public Post As String
            Public Juso As String
            Public Bunji As String
            Public Wekuk As String
            Public Saup As String
            Public Weibgu As String
            Public Chart As String
            Public Yuhyung As String
            Public Jinchal As String
            Public Ymd As String
            Public Index As String
            Public infectGubun As String
            Public infectCode As String
            Public infectName As String
            Public Check1 As String
            Public Check2 As String
            Public Check3 As String
            Public Status As String
            Public docName As String
            Public docMeonheo As String
            Public Yoyangkiho As String
            Public Dc As String
            Public inUser As String
            Public Etc1 As String
            Public Etc2 As String
            Public Etc3 As String
            Public Etc4 As String
            Public Etc5 As String
            Public OGCR As String
            ''' <summary>Clears the record: text fields to "", Auto to 0.</summary>
            Public Sub Initialize()
                Auto = 0 : Suname = "" : Sex = "" : birthDay = "" : Jumin = "" : Piboname = "" : Tel = "" : hpTel = "" : Post = ""
                Juso = "" : Bunji = "" : Wekuk = "" : Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Jinchal = "" : Ymd = ""
                Index = "" : infectGubun = "" : infectCode = "" : infectName = "" : Check1 = "" : Check2 = "" : Check3 = ""
                Status = "" : docName = "" : docMeonheo = "" : Yoyangkiho = "" : Dc = "" : inUser = "" : Etc1 = "" : Etc2 = ""
                Etc3 = "" : Etc4 = "" : Etc5 = "" : OGCR = ""
            End Sub
        End Structure
    End Class
End Namespace
