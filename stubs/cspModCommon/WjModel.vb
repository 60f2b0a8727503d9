' Stand-in for the maker's cspModCommon.WjModel: a row of the patient table (wj): the columns its callers read.
Namespace cspModCommon
    Public Class WjModel
        Inherits ModelBase
        Public Property chart As String = ""
        Public Property suname As String = ""
        Public Property birthday As String = ""
        Public Property sex As String = ""
        Public Property tel As String = ""
        Public Property post As String = ""
        Public Property bunji As String = ""
    End Class
End Namespace
