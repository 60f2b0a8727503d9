''' <summary>
''' Five print choices; with no explicit values, members number 0 through 4 in declared order.
''' </summary>
Public Enum DoctorOrderPrintType
    전체출력
    원내약_전체
    원내약및주사
    원내약_퇴원약제외
    원내약_퇴원약만
End Enum
