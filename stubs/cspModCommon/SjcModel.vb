' Stand-in for the maker's cspModCommon.SjcModel: one special-condition row (sjc) of a patient.
Namespace cspModCommon
    Public Class SjcModel
        Inherits ModelBase
        Public chart As String = ""
        Public index As String = ""
        Public jc As String = ""
    End Class
End Namespace
