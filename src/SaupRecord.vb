''' <summary>
''' Value type pairing a Hanbang flag with a DBName string; fields declared with Dim in a Structure
''' are Public.
''' </summary>
Public Structure SaupRecord

    Dim Hanbang As Boolean
    Dim DBName As String
End Structure
