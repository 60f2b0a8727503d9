' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.wjtRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure wjtRecord
            Public Jumin As String
            Public Suname As String
            Public Piboname As String
            Public Tel As String
            Public hpTel As String
            Public Post As String
            Public juso As String
            Public Bunji As String
            Public Wekuk As String
            Public Sagoymd As String
            Public Mansung As String
            Public Chamgo As String
            Public acceptNO As String
            Public SaupKiho As String
            Public Kwamok As String
            Public Jinchal As String
            Public Chartno As String
            Public BirthDay As String
            ''' <summary>The address line (wj15).</summary>
            Public Wj15 As String
            ''' <summary>Clears the record: text fields to "", the rest to their zero value.</summary>
            Public Sub Initialize()
                Jumin = "" : Suname = "" : Piboname = "" : Tel = "" : hpTel = "" : Post = "" : juso = "" : Bunji = ""
                Wekuk = "" : Sagoymd = "" : Mansung = "" : Chamgo = "" : acceptNO = "" : SaupKiho = "" : Kwamok = "" : Jinchal = ""
                Chartno = "" : BirthDay = "" : Wj15 = ""
            End Sub
        End Structure
    End Class
End Namespace
