' Stand-in for the maker's cspModCommon.SnModel: a row of the sn (수납) year table.
Namespace cspModCommon
    Public Class SnModel
        Inherits ModelBase
        Public Property saup As String = ""
        Public Property chart As String = ""
        Public Property yuhyung As String = ""
        Public Property jinchal As String = ""
        Public Property username As String = ""
    End Class
End Namespace
