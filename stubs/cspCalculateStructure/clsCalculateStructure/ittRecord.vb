' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.ittRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure ittRecord
            Public Ibymd As String
            Public Bscode As String
            Public Teymd As String
            Public Chungymd As String
            Public Chart As String
            Public FIbymd As String
            Public It10 As String
            Public Jaboyn As String
            Public Yuhyung As String
            Public Jinchal As String
            Public Saup As String
            Public Startymd As String
            Public itAuto As Long
            Public Gongsang As String
            ''' <summary>Clears the record: text fields to "", the rest to their zero value.</summary>
            Public Sub Initialize()
                Ibymd = "" : Bscode = "" : Teymd = "" : Chungymd = "" : Chart = "" : FIbymd = "" : It10 = "" : Jaboyn = ""
                Yuhyung = "" : Jinchal = "" : Saup = "" : Startymd = "" : Gongsang = ""
            End Sub
        End Structure
    End Class
End Namespace
