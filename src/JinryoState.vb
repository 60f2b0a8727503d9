''' <summary>
''' Ten states; with no explicit values they count from 0 in declared order, and only CONSULT uses
''' Latin letters.
''' </summary>
Public Enum JinryoState
    진료
    전체
    완료
    CONSULT
    검안실
    검사실
    방사선실
    물리치료실
    수술예약
    입원대기

End Enum
