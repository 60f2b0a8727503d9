' Stand-in for the maker's cspModCommon.clsSign (signature permission). No signing server here: it always permits.
Namespace cspModCommon

    Public Class clsSign
        Public Shared Function Permission(ParamArray args As Object()) As Boolean
            Return True
        End Function
    End Class
End Namespace
