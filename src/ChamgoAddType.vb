''' <summary>
''' Two modes, 덮어쓰기 and 추가하기, read back through IBatchChamgo.ChamgoAddType and
''' IChamgoAdd.BatchAddType.
''' </summary>
Public Enum ChamgoAddType
    덮어쓰기
    추가하기
End Enum
