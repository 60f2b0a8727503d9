' Stand-in for the maker's cspModCommon.FormManager: opens the maker's screens of the order-barcode print and
' the appointment booking. Those screens are not part of this program: a plain window shows what was handed on.
Namespace cspModCommon
    Public Class FormManager
        Public Shared Sub Show처방바코드출력(user As Object, chart As String, kind As String, hanbang As Boolean, ymd As String)
            ShowPlain("처방바코드출력", $"차트번호: {chart}{vbCrLf}구분: {kind}{vbCrLf}한방: {hanbang}{vbCrLf}일자: {ymd}")
        End Sub

        Public Shared Sub Show예약등록(dto As Show예약등록Dto)
            ShowPlain("예약등록", $"차트번호: {dto.Chart}{vbCrLf}수진자명: {dto.Suname}{vbCrLf}진료실: {dto.Jinchal}{vbCrLf}외/입: {dto.Weibgu}{vbCrLf}유형: {dto.Yuhyung}{vbCrLf}일자: {dto.Ymd}{If(dto.Lab = "", "", vbCrLf & "검사: " & dto.Lab)}")
        End Sub

        Private Shared Sub ShowPlain(title As String, text As String)
            Using f As New Form With {.Text = title, .Width = 360, .Height = 220, .StartPosition = FormStartPosition.CenterParent}
                f.Controls.Add(New Label With {.Text = text, .Dock = DockStyle.Fill, .Padding = New Padding(12)})
                f.ShowDialog()
            End Using
        End Sub

        Public Class Show예약등록Dto
            Public Property MUsrR As Object
            Public Property Chart As String
            Public Property Suname As String
            Public Property Jinchal As String
            Public Property Weibgu As String
            Public Property Yuhyung As String
            Public Property Ymd As String
            Public Property Lab As String = ""
        End Class
    End Class
End Namespace
