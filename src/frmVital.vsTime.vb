Partial Public Class frmVital
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' 값을 배열의 아직 채워지지 않은(Nothing) 첫 칸(0..maxIndex)에 넣는다. 빈 값도 칸을 차지하므로 같은 건의
    ''' 항목들은 같은 번호의 칸에 들어간다. 칸이 모두 찼으면 넣지 않는다.
    ''' </summary>
    Private Shared Sub vsTimeAdd(arr() As String, value As String, maxIndex As Integer)
        For i As Integer = 0 To Math.Min(maxIndex, arr.Length - 1)
            If arr(i) Is Nothing Then
                arr(i) = If(value, "")
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>체중(kg)과 신장(cm)으로 BMI 를 소수 첫째 자리까지 구한다. 어느 하나라도 0 이하이면 "".</summary>
    Private Shared Function bmiCalculate(weight As Object, height As Object) As String
        Dim w As Double = Val(weight & "")
        Dim h As Double = Val(height & "") / 100
        If w <= 0 OrElse h <= 0 Then Return ""
        Return Format(w / (h * h), "0.0")
    End Function
End Class
