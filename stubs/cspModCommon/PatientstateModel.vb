' Stand-in for the maker's cspModCommon.PatientstateModel: a row of the patientstate table.
Namespace cspModCommon
    Public Class PatientstateModel
        Inherits ModelBase
        Public Property chart As String = ""
        Public Property ibymd As String = ""
        Public Property ymd As String = ""
        Public Property value As String = ""
    End Class
End Namespace
