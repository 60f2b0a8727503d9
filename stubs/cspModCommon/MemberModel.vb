' Stand-in for the maker's cspModCommon.MemberModel: one user (member).
Namespace cspModCommon
    Public Class MemberModel
        Inherits ModelBase
        Public id As String = ""
        Public name As String = ""
        Public jinchal As String = ""
    End Class
End Namespace
