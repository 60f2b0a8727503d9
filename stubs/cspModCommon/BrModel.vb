' Stand-in for the maker's cspModCommon.BrModel: a row of the class-code table br (hbr for 한방).
Namespace cspModCommon
    Public Class BrModel
        Inherits ModelBase
        Public Property code As String = ""
        Public Property myung As String = ""
        Public Property mcode As String = ""
    End Class
End Namespace
