' Stand-in for the maker's DevExpressReports.Models.방사선판독소견: the fields of the radiology reading report.
Namespace DevExpressReports.Models
    Public Class 방사선판독소견
        Public Property 병원명 As String = ""
        Public Property 전화번호 As String = ""
        Public Property 연번호 As String = ""
        Public Property 차트번호 As String = ""
        Public Property 성명 As String = ""
        Public Property 성_나이 As String = ""
        Public Property 병동 As String = ""
        Public Property 진료과목 As String = ""
        Public Property 진료일자 As String = ""
        Public Property 검사일자 As String = ""
        Public Property 판독일자 As String = ""
        Public Property 판독시간 As String = ""
        Public Property 담당의사 As String = ""
        Public Property 내용 As String = ""
    End Class
End Namespace
