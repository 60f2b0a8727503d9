''' <summary>
''' Three parameterless clear operations, Clear_IB, Clear_Sub and Clear_Data, declared
''' independently.
''' </summary>
Public Interface IMain
    Sub Clear_IB()
    Sub Clear_Sub()
    Sub Clear_Data()
End Interface
