' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.hCheopDataRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure hCheopDataRecord
            Public cheopList As List(Of hCheopDataListRecord)
            Public Myung As String
            Public chCode As String
            Public skCode As String
            Public Chongto As Integer
            Public Seq As Integer
            Public Haesu As Integer
            Public Kumak As Double
            Public aYsCode As String
            Public daysHerb As String
            Public jYsCode As String
            Public 탕전유형 As String
            Public Cheop As Integer
            Public Ymd As String
            Public acceptNO As String
            Public 변증코드 As String
            Public 처방방제분류 As String
            Public 환자동의여부 As String
            Public Auto As Long
            Public Bunryu1 As String
            Public CC As Integer
            Public Chamgo As String
            Public Gubun As String
            Public Hanja As String
            Public OrderChamgo As String
            Public Pack As Integer
            Public Status As String
            Public YsCode As String
            Public bSeq As Integer
            Public notSubmit As String
            Public skGubun As String
            Public skName As String
            Public tysCode As String
            Public Reason As String
            Public bYsCode As String
            Public herbsChongto As String
            Public sYsCode As String
            Public Age As String
            Public Chart As String
            Public ChungGuCode As String
            Public Jinchal As String
            Public Jujung As String
            Public Juso As String
            Public Saup As String
            Public Sex As String
            Public Suname As String
            Public Yuhyung As String
            Public bsCode As String
            Public 탕전기관 As String
            Public 탕전기관기호 As String
            Public 탕전기관명칭 As String
        End Structure
    End Class
End Namespace
