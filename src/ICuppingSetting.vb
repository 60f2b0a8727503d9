''' <summary>
''' 부항복약비 설정 UI 인터페이스
''' </summary>
Public Interface ICuppingSetting
    ''' <summary>
    ''' All three take no arguments and act on state held by the implementer.
    ''' </summary>
    Sub Load_Data()
    Sub Save_Data()
    Sub Del_Data()
End Interface
