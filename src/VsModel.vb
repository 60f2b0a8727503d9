Imports Newtonsoft.Json

''' <summary>
''' 수정 로그를 남길지 가리기 위해 비교하는 vs 한 행의 입력 항목. 변경자와 변경일시는 저장할 때마다 바뀌므로 넣지 않는다.
''' </summary>
Public Class VsModel
    Public Property Time As String = ""
    Public Property Nurse As String = ""
    Public Property Hulap1 As String = ""
    Public Property Hulap2 As String = ""
    Public Property Maekbak As String = ""
    Public Property Cheon As String = ""
    Public Property Hohup As String = ""
    Public Property Weight As String = ""
    Public Property Height As String = ""
    Public Property Bmi As String = ""
    Public Property Intake As String = ""
    Public Property Urine As String = ""
    Public Property Stools As String = ""
    Public Property Fluids As String = ""
    Public Property Blood As String = ""
    Public Property Aspiration As String = ""
    Public Property Drainage As String = ""
    Public Property Vomitus As String = ""
    Public Property Glucose As String = ""
    Public Property Spo2 As String = ""
    Public Property Etc1 As String = ""
    Public Property Etc3 As String = ""
    Public Property Etc4 As String = ""

    ''' <summary>두 모델의 항목이 모두 같으면 True (둘 다 Nothing 이어도 True).</summary>
    Public Shared Function IsEqaul(a As VsModel, b As VsModel) As Boolean
        If a Is Nothing OrElse b Is Nothing Then Return a Is b
        Return JsonConvert.SerializeObject(a) = JsonConvert.SerializeObject(b)
    End Function
End Class
