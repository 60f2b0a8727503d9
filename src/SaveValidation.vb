' Shows a confirmation prompt and returns True only when MyMsg returns 1, the first (동의) button.
Imports cspModCommon

Public Class SaveValidation
    Public Shared ReadOnly Property AgreeToSaveChamgo As Boolean
        Get
            Return MyMsg("입력 완료 후 정상적으로 모두 입력이 되었는지 반드시 다시 한번 확인하시길 바랍니다." + vbCrLf + vbCrLf + "동의하신다면 동의 버튼을 누르세요.", "동의", "동의안함", "", 2, "예 시 회 사 (주)") = 1
        End Get
    End Property
End Class
